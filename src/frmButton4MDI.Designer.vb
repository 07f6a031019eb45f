<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmButton4MDI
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
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType4 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim CellType5 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim CellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmButton4MDI))
        Me.nicButton4 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.ctnFlyOutMenuB4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowButtonPlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowCursorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HighlightDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.curButton4 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot4 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis4 = New NationalInstruments.UI.XAxis()
        Me.YAxis4 = New NationalInstruments.UI.YAxis()
        Me.fpTimingDataB4 = New FarPoint.Win.Spread.FpSpread()
        Me.ctnFlyOutMenuFPB4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearAllHighlightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fpTimingDataB4_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tooToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nicButton4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuB4.SuspendLayout()
        CType(Me.curButton4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpTimingDataB4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuFPB4.SuspendLayout()
        CType(Me.fpTimingDataB4_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nicButton4
        '
        Me.nicButton4.ContextMenuStrip = Me.ctnFlyOutMenuB4
        Me.nicButton4.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.curButton4})
        Me.nicButton4.Location = New System.Drawing.Point(0, 0)
        Me.nicButton4.Name = "nicButton4"
        Me.nicButton4.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot4})
        Me.nicButton4.Size = New System.Drawing.Size(464, 222)
        Me.nicButton4.TabIndex = 334
        Me.tooToolTip.SetToolTip(Me.nicButton4, "Right click for toolbox")
        Me.nicButton4.UseColorGenerator = True
        Me.nicButton4.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis4})
        Me.nicButton4.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis4})
        '
        'ctnFlyOutMenuB4
        '
        Me.ctnFlyOutMenuB4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripSeparator13, Me.ShowButtonPlotToolStripMenuItem, Me.ToolStripSeparator1, Me.ShowCursorToolStripMenuItem, Me.ToolStripSeparator2, Me.HighlightDataToolStripMenuItem, Me.ToolStripSeparator3, Me.ToolStripMenuItem19, Me.ToolStripMenuItem20, Me.ToolStripSeparator14, Me.ToolStripMenuItem21, Me.ToolStripMenuItem22, Me.ToolStripSeparator15, Me.ToolStripMenuItem23})
        Me.ctnFlyOutMenuB4.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuB4.ShowCheckMargin = True
        Me.ctnFlyOutMenuB4.ShowImageMargin = False
        Me.ctnFlyOutMenuB4.Size = New System.Drawing.Size(202, 260)
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem17.Text = "Copy Graph"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem18.Text = "Copy Force Data"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(198, 6)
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(198, 6)
        '
        'ShowCursorToolStripMenuItem
        '
        Me.ShowCursorToolStripMenuItem.CheckOnClick = True
        Me.ShowCursorToolStripMenuItem.Name = "ShowCursorToolStripMenuItem"
        Me.ShowCursorToolStripMenuItem.ShortcutKeyDisplayString = "C"
        Me.ShowCursorToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ShowCursorToolStripMenuItem.Text = "Show Cursor"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(198, 6)
        '
        'HighlightDataToolStripMenuItem
        '
        Me.HighlightDataToolStripMenuItem.Name = "HighlightDataToolStripMenuItem"
        Me.HighlightDataToolStripMenuItem.ShortcutKeyDisplayString = "H"
        Me.HighlightDataToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.HighlightDataToolStripMenuItem.Text = "Highlight Data"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(198, 6)
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.ShortcutKeyDisplayString = "+"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem19.Text = "Zoom In"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.ShortcutKeyDisplayString = "-"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem20.Text = "Zoom Out"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(198, 6)
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.ShortcutKeyDisplayString = "P"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem21.Text = "Pan"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.ShortcutKeyDisplayString = "-"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem22.Text = "Un-Pan"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(198, 6)
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.ShortcutKeyDisplayString = "0"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem23.Text = "Zoom All"
        '
        'curButton4
        '
        Me.curButton4.Color = System.Drawing.Color.Cyan
        Me.curButton4.LabelVisible = True
        Me.curButton4.Plot = Me.ScatterPlot4
        Me.curButton4.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.curButton4.Visible = False
        '
        'ScatterPlot4
        '
        Me.ScatterPlot4.LineColor = System.Drawing.Color.Cyan
        Me.ScatterPlot4.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.ScatterPlot4.XAxis = Me.XAxis4
        Me.ScatterPlot4.YAxis = Me.YAxis4
        '
        'XAxis4
        '
        Me.XAxis4.Caption = "QUARORIX Log Sample Number"
        Me.XAxis4.InteractionMode = NationalInstruments.UI.ScaleInteractionMode.None
        Me.XAxis4.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        Me.XAxis4.Mode = NationalInstruments.UI.AxisMode.AutoScaleVisibleExact
        '
        'YAxis4
        '
        Me.YAxis4.Caption = "Button Force in Grams"
        Me.YAxis4.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        '
        'fpTimingDataB4
        '
        Me.fpTimingDataB4.AccessibleDescription = "fpTimingDataB1, Sheet1, Row 0, Column 0, "
        Me.fpTimingDataB4.ContextMenuStrip = Me.ctnFlyOutMenuFPB4
        Me.fpTimingDataB4.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpTimingDataB4.Location = New System.Drawing.Point(0, 228)
        Me.fpTimingDataB4.Name = "fpTimingDataB4"
        Me.fpTimingDataB4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpTimingDataB4_Sheet1})
        Me.fpTimingDataB4.Size = New System.Drawing.Size(464, 219)
        Me.fpTimingDataB4.TabIndex = 333
        Me.tooToolTip.SetToolTip(Me.fpTimingDataB4, "Right click for toolbox")
        '
        'ctnFlyOutMenuFPB4
        '
        Me.ctnFlyOutMenuFPB4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem33, Me.ToolStripMenuItem34, Me.ToolStripSeparator4, Me.ClearAllHighlightsToolStripMenuItem})
        Me.ctnFlyOutMenuFPB4.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuFPB4.ShowCheckMargin = True
        Me.ctnFlyOutMenuFPB4.ShowImageMargin = False
        Me.ctnFlyOutMenuFPB4.Size = New System.Drawing.Size(204, 76)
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(200, 6)
        '
        'ClearAllHighlightsToolStripMenuItem
        '
        Me.ClearAllHighlightsToolStripMenuItem.Name = "ClearAllHighlightsToolStripMenuItem"
        Me.ClearAllHighlightsToolStripMenuItem.ShortcutKeyDisplayString = "DEL"
        Me.ClearAllHighlightsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ClearAllHighlightsToolStripMenuItem.Text = "Clear All Highlights"
        '
        'fpTimingDataB4_Sheet1
        '
        Me.fpTimingDataB4_Sheet1.Reset()
        Me.fpTimingDataB4_Sheet1.SheetName = "Sheet1"
        Me.fpTimingDataB4_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpTimingDataB4_Sheet1.ColumnCount = 5
        Me.fpTimingDataB4_Sheet1.RowCount = 1
        NumberCellType1.DecimalPlaces = 0
        Me.fpTimingDataB4_Sheet1.Columns.Get(0).CellType = NumberCellType1
        Me.fpTimingDataB4_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB4_Sheet1.Columns.Get(1).CellType = CellType4
        Me.fpTimingDataB4_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpTimingDataB4_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB4_Sheet1.Columns.Get(2).CellType = CellType5
        Me.fpTimingDataB4_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpTimingDataB4_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType2.DecimalPlaces = 0
        Me.fpTimingDataB4_Sheet1.Columns.Get(3).CellType = CellType2
        Me.fpTimingDataB4_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpTimingDataB4_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType3.DecimalPlaces = 0
        Me.fpTimingDataB4_Sheet1.Columns.Get(4).CellType = CellType3
        Me.fpTimingDataB4_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpTimingDataB4_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB4_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.fpTimingDataB4_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpTimingDataB4_Sheet1.RowHeader.Columns.Get(0).Width = 95.0!
        Me.fpTimingDataB4_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmButton4MDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.nicButton4)
        Me.Controls.Add(Me.fpTimingDataB4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmButton4MDI"
        Me.Text = "Button 4"
        CType(Me.nicButton4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuB4.ResumeLayout(False)
        CType(Me.curButton4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpTimingDataB4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuFPB4.ResumeLayout(False)
        CType(Me.fpTimingDataB4_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nicButton4 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents ScatterPlot4 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis4 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis4 As NationalInstruments.UI.YAxis
    Friend WithEvents fpTimingDataB4 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpTimingDataB4_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctnFlyOutMenuFPB4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctnFlyOutMenuB4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tooToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents curButton4 As NationalInstruments.UI.XYCursor
    Friend WithEvents ShowButtonPlotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowCursorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HighlightDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearAllHighlightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
