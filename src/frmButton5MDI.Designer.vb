<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmButton5MDI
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
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmButton5MDI))
        Me.nicButton5 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.ctnFlyOutMenuB5 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowButtonPlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowCursorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HighlightDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.curButton5 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot5 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis5 = New NationalInstruments.UI.XAxis()
        Me.YAxis5 = New NationalInstruments.UI.YAxis()
        Me.fpTimingDataB5 = New FarPoint.Win.Spread.FpSpread()
        Me.ctnFlyOutMenuFPB5 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearAllHighlightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fpTimingDataB5_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tooToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nicButton5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuB5.SuspendLayout()
        CType(Me.curButton5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpTimingDataB5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuFPB5.SuspendLayout()
        CType(Me.fpTimingDataB5_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nicButton5
        '
        Me.nicButton5.ContextMenuStrip = Me.ctnFlyOutMenuB5
        Me.nicButton5.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.curButton5})
        Me.nicButton5.Location = New System.Drawing.Point(0, 0)
        Me.nicButton5.Name = "nicButton5"
        Me.nicButton5.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot5})
        Me.nicButton5.Size = New System.Drawing.Size(464, 222)
        Me.nicButton5.TabIndex = 336
        Me.tooToolTip.SetToolTip(Me.nicButton5, "Right click for toolbox")
        Me.nicButton5.UseColorGenerator = True
        Me.nicButton5.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis5})
        Me.nicButton5.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis5})
        '
        'ctnFlyOutMenuB5
        '
        Me.ctnFlyOutMenuB5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem25, Me.ToolStripMenuItem26, Me.ToolStripSeparator17, Me.ShowButtonPlotToolStripMenuItem, Me.ToolStripSeparator1, Me.ShowCursorToolStripMenuItem, Me.HighlightDataToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem27, Me.ToolStripMenuItem28, Me.ToolStripSeparator18, Me.ToolStripMenuItem29, Me.ToolStripMenuItem30, Me.ToolStripSeparator19, Me.ToolStripMenuItem31})
        Me.ctnFlyOutMenuB5.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuB5.ShowCheckMargin = True
        Me.ctnFlyOutMenuB5.ShowImageMargin = False
        Me.ctnFlyOutMenuB5.Size = New System.Drawing.Size(202, 254)
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem25.Text = "Copy Graph"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem26.Text = "Copy Force Data"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(198, 6)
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
        'HighlightDataToolStripMenuItem
        '
        Me.HighlightDataToolStripMenuItem.Name = "HighlightDataToolStripMenuItem"
        Me.HighlightDataToolStripMenuItem.ShortcutKeyDisplayString = "H"
        Me.HighlightDataToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.HighlightDataToolStripMenuItem.Text = "Highlight Data"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(198, 6)
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.ShortcutKeyDisplayString = "+"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem27.Text = "Zoom In"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.ShortcutKeyDisplayString = "-"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem28.Text = "Zoom Out"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(198, 6)
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.ShortcutKeyDisplayString = "P"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem29.Text = "Pan"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.ShortcutKeyDisplayString = "-"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem30.Text = "Un-Pan"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(198, 6)
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.ShortcutKeyDisplayString = "0"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem31.Text = "Zoom All"
        '
        'curButton5
        '
        Me.curButton5.Color = System.Drawing.Color.Yellow
        Me.curButton5.LabelVisible = True
        Me.curButton5.Plot = Me.ScatterPlot5
        Me.curButton5.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.curButton5.Visible = False
        '
        'ScatterPlot5
        '
        Me.ScatterPlot5.LineColor = System.Drawing.Color.Yellow
        Me.ScatterPlot5.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot5.XAxis = Me.XAxis5
        Me.ScatterPlot5.YAxis = Me.YAxis5
        '
        'XAxis5
        '
        Me.XAxis5.Caption = "QUARORIX Log Sample Number"
        Me.XAxis5.InteractionMode = NationalInstruments.UI.ScaleInteractionMode.None
        Me.XAxis5.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        Me.XAxis5.Mode = NationalInstruments.UI.AxisMode.AutoScaleVisibleExact
        '
        'YAxis5
        '
        Me.YAxis5.Caption = "Button Force in Grams"
        Me.YAxis5.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        '
        'fpTimingDataB5
        '
        Me.fpTimingDataB5.AccessibleDescription = "fpTimingDataB1, Sheet1, Row 0, Column 0, "
        Me.fpTimingDataB5.ContextMenuStrip = Me.ctnFlyOutMenuFPB5
        Me.fpTimingDataB5.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpTimingDataB5.Location = New System.Drawing.Point(0, 228)
        Me.fpTimingDataB5.Name = "fpTimingDataB5"
        Me.fpTimingDataB5.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpTimingDataB5_Sheet1})
        Me.fpTimingDataB5.Size = New System.Drawing.Size(464, 219)
        Me.fpTimingDataB5.TabIndex = 335
        Me.tooToolTip.SetToolTip(Me.fpTimingDataB5, "Right click for toolbox")
        '
        'ctnFlyOutMenuFPB5
        '
        Me.ctnFlyOutMenuFPB5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem33, Me.ToolStripMenuItem34, Me.ToolStripSeparator3, Me.ClearAllHighlightsToolStripMenuItem})
        Me.ctnFlyOutMenuFPB5.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuFPB5.ShowCheckMargin = True
        Me.ctnFlyOutMenuFPB5.ShowImageMargin = False
        Me.ctnFlyOutMenuFPB5.Size = New System.Drawing.Size(204, 76)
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(200, 6)
        '
        'ClearAllHighlightsToolStripMenuItem
        '
        Me.ClearAllHighlightsToolStripMenuItem.Name = "ClearAllHighlightsToolStripMenuItem"
        Me.ClearAllHighlightsToolStripMenuItem.ShortcutKeyDisplayString = "DEL"
        Me.ClearAllHighlightsToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ClearAllHighlightsToolStripMenuItem.Text = "Clear All Highlights"
        '
        'fpTimingDataB5_Sheet1
        '
        Me.fpTimingDataB5_Sheet1.Reset()
        Me.fpTimingDataB5_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpTimingDataB5_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpTimingDataB5_Sheet1.ColumnCount = 5
        Me.fpTimingDataB5_Sheet1.RowCount = 1
        CellType1.DecimalPlaces = 0
        Me.fpTimingDataB5_Sheet1.Columns.Get(0).CellType = CellType1
        Me.fpTimingDataB5_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB5_Sheet1.Columns.Get(1).CellType = GeneralCellType1
        Me.fpTimingDataB5_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpTimingDataB5_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB5_Sheet1.Columns.Get(2).CellType = GeneralCellType2
        Me.fpTimingDataB5_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpTimingDataB5_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType1.DecimalPlaces = 0
        Me.fpTimingDataB5_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.fpTimingDataB5_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpTimingDataB5_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType2.DecimalPlaces = 0
        Me.fpTimingDataB5_Sheet1.Columns.Get(4).CellType = NumberCellType2
        Me.fpTimingDataB5_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpTimingDataB5_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB5_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
        Me.fpTimingDataB5_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpTimingDataB5_Sheet1.RowHeader.Columns.Get(0).Width = 95.0!
        Me.fpTimingDataB5_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmButton5MDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.nicButton5)
        Me.Controls.Add(Me.fpTimingDataB5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmButton5MDI"
        Me.Text = "Button 5"
        CType(Me.nicButton5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuB5.ResumeLayout(False)
        CType(Me.curButton5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpTimingDataB5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuFPB5.ResumeLayout(False)
        CType(Me.fpTimingDataB5_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nicButton5 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents ScatterPlot5 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis5 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis5 As NationalInstruments.UI.YAxis
    Friend WithEvents fpTimingDataB5 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpTimingDataB5_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctnFlyOutMenuFPB5 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctnFlyOutMenuB5 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tooToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents curButton5 As NationalInstruments.UI.XYCursor
    Friend WithEvents ShowButtonPlotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowCursorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HighlightDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearAllHighlightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
