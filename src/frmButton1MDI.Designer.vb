<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmButton1MDI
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
        Dim CellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim CellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmButton1MDI))
        Me.nicButton1 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.ctnFlyOutMenuB1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyLogicAnalyserToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportLogicAnalyserPlotToImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowButtonPlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowCursorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.HighlightDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomIn = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnPanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.curButton1 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.fpTimingDataB1 = New FarPoint.Win.Spread.FpSpread()
        Me.ctnFlyOutMenuFPB1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearAllHighlightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fpTimingDataB1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tooToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nicButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuB1.SuspendLayout()
        CType(Me.curButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpTimingDataB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuFPB1.SuspendLayout()
        CType(Me.fpTimingDataB1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nicButton1
        '
        Me.nicButton1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nicButton1.ContextMenuStrip = Me.ctnFlyOutMenuB1
        Me.nicButton1.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.curButton1})
        Me.nicButton1.Location = New System.Drawing.Point(0, 0)
        Me.nicButton1.Name = "nicButton1"
        Me.nicButton1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1})
        Me.nicButton1.Size = New System.Drawing.Size(1345, 475)
        Me.nicButton1.TabIndex = 328
        Me.tooToolTip.SetToolTip(Me.nicButton1, "Right click for toolbox")
        Me.nicButton1.UseColorGenerator = True
        Me.nicButton1.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1})
        Me.nicButton1.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        '
        'ctnFlyOutMenuB1
        '
        Me.ctnFlyOutMenuB1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyLogicAnalyserToClipboardToolStripMenuItem, Me.ExportLogicAnalyserPlotToImageToolStripMenuItem, Me.ToolStripSeparator1, Me.ShowButtonPlotToolStripMenuItem, Me.ToolStripSeparator4, Me.ShowCursorToolStripMenuItem, Me.ToolStripSeparator5, Me.HighlightDataToolStripMenuItem, Me.ToolStripSeparator6, Me.ZoomIn, Me.ZoomOutToolStripMenuItem, Me.ToolStripSeparator2, Me.PanToolStripMenuItem, Me.UnPanToolStripMenuItem, Me.ToolStripSeparator3, Me.ZoomAllToolStripMenuItem})
        Me.ctnFlyOutMenuB1.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuB1.ShowCheckMargin = True
        Me.ctnFlyOutMenuB1.ShowImageMargin = False
        Me.ctnFlyOutMenuB1.Size = New System.Drawing.Size(202, 260)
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
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(198, 6)
        '
        'HighlightDataToolStripMenuItem
        '
        Me.HighlightDataToolStripMenuItem.Name = "HighlightDataToolStripMenuItem"
        Me.HighlightDataToolStripMenuItem.ShortcutKeyDisplayString = "H"
        Me.HighlightDataToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.HighlightDataToolStripMenuItem.Text = "Highlight Data"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(198, 6)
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
        'curButton1
        '
        Me.curButton1.Color = System.Drawing.Color.Lime
        Me.curButton1.LabelVisible = True
        Me.curButton1.LabelYFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        Me.curButton1.Plot = Me.ScatterPlot1
        Me.curButton1.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.curButton1.Visible = False
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'XAxis1
        '
        Me.XAxis1.Caption = "QUARORIX Log Sample Number"
        Me.XAxis1.InteractionMode = NationalInstruments.UI.ScaleInteractionMode.None
        Me.XAxis1.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        Me.XAxis1.Mode = NationalInstruments.UI.AxisMode.AutoScaleVisibleExact
        '
        'YAxis1
        '
        Me.YAxis1.Caption = "Button Force in Grams"
        Me.YAxis1.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        Me.YAxis1.Mode = NationalInstruments.UI.AxisMode.Fixed
        '
        'fpTimingDataB1
        '
        Me.fpTimingDataB1.AccessibleDescription = "fpTimingDataB1, Sheet1, Row 0, Column 0, "
        Me.fpTimingDataB1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fpTimingDataB1.ContextMenuStrip = Me.ctnFlyOutMenuFPB1
        Me.fpTimingDataB1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpTimingDataB1.Location = New System.Drawing.Point(0, 481)
        Me.fpTimingDataB1.Name = "fpTimingDataB1"
        Me.fpTimingDataB1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpTimingDataB1_Sheet1})
        Me.fpTimingDataB1.Size = New System.Drawing.Size(1246, 237)
        Me.fpTimingDataB1.TabIndex = 327
        Me.tooToolTip.SetToolTip(Me.fpTimingDataB1, "Right click for toolbox")
        '
        'ctnFlyOutMenuFPB1
        '
        Me.ctnFlyOutMenuFPB1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem33, Me.ToolStripMenuItem34, Me.ToolStripSeparator7, Me.ClearAllHighlightsToolStripMenuItem})
        Me.ctnFlyOutMenuFPB1.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuFPB1.ShowCheckMargin = True
        Me.ctnFlyOutMenuFPB1.ShowImageMargin = False
        Me.ctnFlyOutMenuFPB1.Size = New System.Drawing.Size(204, 76)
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
        'fpTimingDataB1_Sheet1
        '
        Me.fpTimingDataB1_Sheet1.Reset()
        Me.fpTimingDataB1_Sheet1.SheetName = "Sheet1"
        Me.fpTimingDataB1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.fpTimingDataB1_Sheet1.ColumnCount = 5
        Me.fpTimingDataB1_Sheet1.RowCount = 1
        CellType1.DecimalPlaces = 0
        Me.fpTimingDataB1_Sheet1.Columns.Get(0).CellType = CellType1
        Me.fpTimingDataB1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB1_Sheet1.Columns.Get(1).CellType = GeneralCellType1
        Me.fpTimingDataB1_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpTimingDataB1_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB1_Sheet1.Columns.Get(2).CellType = GeneralCellType2
        Me.fpTimingDataB1_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpTimingDataB1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType2.DecimalPlaces = 0
        Me.fpTimingDataB1_Sheet1.Columns.Get(3).CellType = CellType2
        Me.fpTimingDataB1_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpTimingDataB1_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType3.DecimalPlaces = 0
        Me.fpTimingDataB1_Sheet1.Columns.Get(4).CellType = CellType3
        Me.fpTimingDataB1_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpTimingDataB1_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB1_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.fpTimingDataB1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpTimingDataB1_Sheet1.RowHeader.Columns.Get(0).Width = 95.0!
        Me.fpTimingDataB1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmButton1MDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.nicButton1)
        Me.Controls.Add(Me.fpTimingDataB1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmButton1MDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Button 1"
        CType(Me.nicButton1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuB1.ResumeLayout(False)
        CType(Me.curButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpTimingDataB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuFPB1.ResumeLayout(False)
        CType(Me.fpTimingDataB1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nicButton1 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents ScatterPlot1 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents fpTimingDataB1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpTimingDataB1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctnFlyOutMenuB1 As System.Windows.Forms.ContextMenuStrip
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
    Friend WithEvents ctnFlyOutMenuFPB1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents curButton1 As NationalInstruments.UI.XYCursor
    Friend WithEvents ShowCursorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowButtonPlotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tooToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents HighlightDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearAllHighlightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
End Class
