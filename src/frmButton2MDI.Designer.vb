<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmButton2MDI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim CellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim CellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmButton2MDI))
        Me.nicButton2 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.ctnFlyOutMenuB2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyLogicAnalyserToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportLogicAnalyserPlotToImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowButtonPlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowCursorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.HighlightDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomIn = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnPanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.curButton2 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot2 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis2 = New NationalInstruments.UI.XAxis()
        Me.YAxis2 = New NationalInstruments.UI.YAxis()
        Me.fpTimingDataB2 = New FarPoint.Win.Spread.FpSpread()
        Me.ctnFlyOutMenuFPB2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearAllHighlightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fpTimingDataB2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tooToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nicButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuB2.SuspendLayout()
        CType(Me.curButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpTimingDataB2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuFPB2.SuspendLayout()
        CType(Me.fpTimingDataB2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nicButton2
        '
        Me.nicButton2.ContextMenuStrip = Me.ctnFlyOutMenuB2
        Me.nicButton2.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.curButton2})
        Me.nicButton2.Location = New System.Drawing.Point(0, 0)
        Me.nicButton2.Name = "nicButton2"
        Me.nicButton2.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot2})
        Me.nicButton2.Size = New System.Drawing.Size(464, 222)
        Me.nicButton2.TabIndex = 330
        Me.tooToolTip.SetToolTip(Me.nicButton2, "Right click for toolbox")
        Me.nicButton2.UseColorGenerator = True
        Me.nicButton2.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis2})
        Me.nicButton2.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis2})
        '
        'ctnFlyOutMenuB2
        '
        Me.ctnFlyOutMenuB2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyLogicAnalyserToClipboardToolStripMenuItem, Me.ExportLogicAnalyserPlotToImageToolStripMenuItem, Me.ToolStripSeparator1, Me.ShowButtonPlotToolStripMenuItem, Me.ToolStripSeparator4, Me.ShowCursorToolStripMenuItem, Me.ToolStripSeparator6, Me.HighlightDataToolStripMenuItem, Me.ToolStripSeparator5, Me.ZoomIn, Me.ZoomOutToolStripMenuItem, Me.ToolStripSeparator2, Me.PanToolStripMenuItem, Me.UnPanToolStripMenuItem, Me.ToolStripSeparator3, Me.ZoomAllToolStripMenuItem})
        Me.ctnFlyOutMenuB2.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuB2.ShowCheckMargin = True
        Me.ctnFlyOutMenuB2.ShowImageMargin = False
        Me.ctnFlyOutMenuB2.Size = New System.Drawing.Size(202, 260)
        '
        'CopyLogicAnalyserToClipboardToolStripMenuItem
        '
        Me.CopyLogicAnalyserToClipboardToolStripMenuItem.Name = "CopyLogicAnalyserToClipboardToolStripMenuItem"
        Me.CopyLogicAnalyserToClipboardToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.CopyLogicAnalyserToClipboardToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.CopyLogicAnalyserToClipboardToolStripMenuItem.Text = "Copy Graph"
        '
        'ExportLogicAnalyserPlotToImageToolStripMenuItem
        '
        Me.ExportLogicAnalyserPlotToImageToolStripMenuItem.Name = "ExportLogicAnalyserPlotToImageToolStripMenuItem"
        Me.ExportLogicAnalyserPlotToImageToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ExportLogicAnalyserPlotToImageToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ExportLogicAnalyserPlotToImageToolStripMenuItem.Text = "Copy Force Data"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(198, 6)
        '
        'ShowButtonPlotToolStripMenuItem
        '
        Me.ShowButtonPlotToolStripMenuItem.Checked = True
        Me.ShowButtonPlotToolStripMenuItem.CheckOnClick = True
        Me.ShowButtonPlotToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowButtonPlotToolStripMenuItem.Name = "ShowButtonPlotToolStripMenuItem"
        Me.ShowButtonPlotToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ShowButtonPlotToolStripMenuItem.Text = "Show Button Plot"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(198, 6)
        '
        'ShowCursorToolStripMenuItem
        '
        Me.ShowCursorToolStripMenuItem.CheckOnClick = True
        Me.ShowCursorToolStripMenuItem.Name = "ShowCursorToolStripMenuItem"
        Me.ShowCursorToolStripMenuItem.ShortcutKeyDisplayString = "C"
        Me.ShowCursorToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ShowCursorToolStripMenuItem.Text = "Show Cursor"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(198, 6)
        '
        'HighlightDataToolStripMenuItem
        '
        Me.HighlightDataToolStripMenuItem.Name = "HighlightDataToolStripMenuItem"
        Me.HighlightDataToolStripMenuItem.ShortcutKeyDisplayString = "H"
        Me.HighlightDataToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.HighlightDataToolStripMenuItem.Text = "Highlight Data"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(198, 6)
        '
        'ZoomIn
        '
        Me.ZoomIn.Name = "ZoomIn"
        Me.ZoomIn.ShortcutKeyDisplayString = "+"
        Me.ZoomIn.Size = New System.Drawing.Size(201, 22)
        Me.ZoomIn.Text = "Zoom In"
        '
        'ZoomOutToolStripMenuItem
        '
        Me.ZoomOutToolStripMenuItem.Name = "ZoomOutToolStripMenuItem"
        Me.ZoomOutToolStripMenuItem.ShortcutKeyDisplayString = "-"
        Me.ZoomOutToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ZoomOutToolStripMenuItem.Text = "Zoom Out"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(198, 6)
        '
        'PanToolStripMenuItem
        '
        Me.PanToolStripMenuItem.Name = "PanToolStripMenuItem"
        Me.PanToolStripMenuItem.ShortcutKeyDisplayString = "P"
        Me.PanToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PanToolStripMenuItem.Text = "Pan"
        '
        'UnPanToolStripMenuItem
        '
        Me.UnPanToolStripMenuItem.Name = "UnPanToolStripMenuItem"
        Me.UnPanToolStripMenuItem.ShortcutKeyDisplayString = "-"
        Me.UnPanToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.UnPanToolStripMenuItem.Text = "Un-Pan"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(198, 6)
        '
        'ZoomAllToolStripMenuItem
        '
        Me.ZoomAllToolStripMenuItem.Name = "ZoomAllToolStripMenuItem"
        Me.ZoomAllToolStripMenuItem.ShortcutKeyDisplayString = "0"
        Me.ZoomAllToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ZoomAllToolStripMenuItem.Text = "Zoom All"
        '
        'curButton2
        '
        Me.curButton2.Color = System.Drawing.Color.Red
        Me.curButton2.LabelVisible = True
        Me.curButton2.Plot = Me.ScatterPlot2
        Me.curButton2.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.curButton2.Visible = False
        '
        'ScatterPlot2
        '
        Me.ScatterPlot2.LineColor = System.Drawing.Color.Red
        Me.ScatterPlot2.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.ScatterPlot2.XAxis = Me.XAxis2
        Me.ScatterPlot2.YAxis = Me.YAxis2
        '
        'XAxis2
        '
        Me.XAxis2.Caption = "QUARORIX Log Sample Number"
        Me.XAxis2.InteractionMode = NationalInstruments.UI.ScaleInteractionMode.None
        Me.XAxis2.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        Me.XAxis2.Mode = NationalInstruments.UI.AxisMode.AutoScaleVisibleExact
        '
        'YAxis2
        '
        Me.YAxis2.Caption = "Button Force in Grams"
        Me.YAxis2.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        '
        'fpTimingDataB2
        '
        Me.fpTimingDataB2.AccessibleDescription = "fpTimingDataB1, Sheet1, Row 0, Column 0, "
        Me.fpTimingDataB2.ContextMenuStrip = Me.ctnFlyOutMenuFPB2
        Me.fpTimingDataB2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpTimingDataB2.Location = New System.Drawing.Point(0, 228)
        Me.fpTimingDataB2.Name = "fpTimingDataB2"
        Me.fpTimingDataB2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpTimingDataB2_Sheet1})
        Me.fpTimingDataB2.Size = New System.Drawing.Size(464, 219)
        Me.fpTimingDataB2.TabIndex = 329
        Me.tooToolTip.SetToolTip(Me.fpTimingDataB2, "Right click for toolbox")
        '
        'ctnFlyOutMenuFPB2
        '
        Me.ctnFlyOutMenuFPB2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem33, Me.ToolStripMenuItem34, Me.ToolStripSeparator7, Me.ClearAllHighlightsToolStripMenuItem})
        Me.ctnFlyOutMenuFPB2.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuFPB2.ShowCheckMargin = True
        Me.ctnFlyOutMenuFPB2.ShowImageMargin = False
        Me.ctnFlyOutMenuFPB2.Size = New System.Drawing.Size(204, 76)
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem33.Text = "Copy Graph"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem34.Text = "Copy Force Data"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(200, 6)
        '
        'ClearAllHighlightsToolStripMenuItem
        '
        Me.ClearAllHighlightsToolStripMenuItem.Name = "ClearAllHighlightsToolStripMenuItem"
        Me.ClearAllHighlightsToolStripMenuItem.ShortcutKeyDisplayString = "DEL"
        Me.ClearAllHighlightsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ClearAllHighlightsToolStripMenuItem.Text = "Clear All Highlights"
        '
        'fpTimingDataB2_Sheet1
        '
        Me.fpTimingDataB2_Sheet1.Reset()
        Me.fpTimingDataB2_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpTimingDataB2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpTimingDataB2_Sheet1.ColumnCount = 5
        Me.fpTimingDataB2_Sheet1.RowCount = 1
        CellType4.DecimalPlaces = 0
        Me.fpTimingDataB2_Sheet1.Columns.Get(0).CellType = CellType4
        Me.fpTimingDataB2_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB2_Sheet1.Columns.Get(1).CellType = CellType1
        Me.fpTimingDataB2_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpTimingDataB2_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB2_Sheet1.Columns.Get(2).CellType = CellType2
        Me.fpTimingDataB2_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpTimingDataB2_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType5.DecimalPlaces = 0
        Me.fpTimingDataB2_Sheet1.Columns.Get(3).CellType = CellType5
        Me.fpTimingDataB2_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpTimingDataB2_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType6.DecimalPlaces = 0
        Me.fpTimingDataB2_Sheet1.Columns.Get(4).CellType = CellType6
        Me.fpTimingDataB2_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpTimingDataB2_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB2_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
        Me.fpTimingDataB2_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpTimingDataB2_Sheet1.RowHeader.Columns.Get(0).Width = 95.0!
        Me.fpTimingDataB2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmButton2MDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.nicButton2)
        Me.Controls.Add(Me.fpTimingDataB2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmButton2MDI"
        Me.Text = "Button 2"
        CType(Me.nicButton2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuB2.ResumeLayout(False)
        CType(Me.curButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpTimingDataB2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuFPB2.ResumeLayout(False)
        CType(Me.fpTimingDataB2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nicButton2 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents ScatterPlot2 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis2 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis2 As NationalInstruments.UI.YAxis
    Friend WithEvents fpTimingDataB2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpTimingDataB2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctnFlyOutMenuFPB2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctnFlyOutMenuB2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyLogicAnalyserToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportLogicAnalyserPlotToImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZoomIn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomOutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnPanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZoomAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tooToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents curButton2 As NationalInstruments.UI.XYCursor
    Friend WithEvents ShowButtonPlotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HighlightDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowCursorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearAllHighlightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
