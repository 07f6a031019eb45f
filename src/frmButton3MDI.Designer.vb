<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmButton3MDI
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmButton3MDI))
        Me.nicButton3 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.ctnFlyOutMenuB3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowButtonPlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowCursorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HighlightDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.curButton3 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot3 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis3 = New NationalInstruments.UI.XAxis()
        Me.YAxis3 = New NationalInstruments.UI.YAxis()
        Me.fpTimingDataB3 = New FarPoint.Win.Spread.FpSpread()
        Me.ctnFlyOutMenuFPB3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearAllHighlightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fpTimingDataB3_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tooToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nicButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuB3.SuspendLayout()
        CType(Me.curButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpTimingDataB3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuFPB3.SuspendLayout()
        CType(Me.fpTimingDataB3_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nicButton3
        '
        Me.nicButton3.ContextMenuStrip = Me.ctnFlyOutMenuB3
        Me.nicButton3.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.curButton3})
        Me.nicButton3.Location = New System.Drawing.Point(0, 0)
        Me.nicButton3.Name = "nicButton3"
        Me.nicButton3.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot3})
        Me.nicButton3.Size = New System.Drawing.Size(464, 222)
        Me.nicButton3.TabIndex = 332
        Me.tooToolTip.SetToolTip(Me.nicButton3, "Right click for toolbox")
        Me.nicButton3.UseColorGenerator = True
        Me.nicButton3.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis3})
        Me.nicButton3.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis3})
        '
        'ctnFlyOutMenuB3
        '
        Me.ctnFlyOutMenuB3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripSeparator9, Me.ShowButtonPlotToolStripMenuItem, Me.ToolStripSeparator1, Me.ShowCursorToolStripMenuItem, Me.ToolStripSeparator3, Me.HighlightDataToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripSeparator10, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripSeparator11, Me.ToolStripMenuItem15})
        Me.ctnFlyOutMenuB3.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuB3.ShowCheckMargin = True
        Me.ctnFlyOutMenuB3.ShowImageMargin = False
        Me.ctnFlyOutMenuB3.Size = New System.Drawing.Size(202, 260)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem9.Text = "Copy Graph"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem10.Text = "Copy Force Data"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(198, 6)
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(198, 6)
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
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.ShortcutKeyDisplayString = "+"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem11.Text = "Zoom In"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.ShortcutKeyDisplayString = "-"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem12.Text = "Zoom Out"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(198, 6)
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.ShortcutKeyDisplayString = "P"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem13.Text = "Pan"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.ShortcutKeyDisplayString = "-"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem14.Text = "Un-Pan"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(198, 6)
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.ShortcutKeyDisplayString = "0"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem15.Text = "Zoom All"
        '
        'curButton3
        '
        Me.curButton3.LabelVisible = True
        Me.curButton3.Plot = Me.ScatterPlot3
        Me.curButton3.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.curButton3.Visible = False
        '
        'ScatterPlot3
        '
        Me.ScatterPlot3.LineColor = System.Drawing.Color.Blue
        Me.ScatterPlot3.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserDefinedColor
        Me.ScatterPlot3.XAxis = Me.XAxis3
        Me.ScatterPlot3.YAxis = Me.YAxis3
        '
        'XAxis3
        '
        Me.XAxis3.Caption = "QUARORIX Log Sample Number"
        Me.XAxis3.InteractionMode = NationalInstruments.UI.ScaleInteractionMode.None
        Me.XAxis3.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        Me.XAxis3.Mode = NationalInstruments.UI.AxisMode.AutoScaleVisibleExact
        '
        'YAxis3
        '
        Me.YAxis3.Caption = "Button Force in Grams"
        Me.YAxis3.MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        '
        'fpTimingDataB3
        '
        Me.fpTimingDataB3.AccessibleDescription = "fpTimingDataB1, Sheet1, Row 0, Column 0, "
        Me.fpTimingDataB3.ContextMenuStrip = Me.ctnFlyOutMenuFPB3
        Me.fpTimingDataB3.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpTimingDataB3.Location = New System.Drawing.Point(0, 228)
        Me.fpTimingDataB3.Name = "fpTimingDataB3"
        Me.fpTimingDataB3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpTimingDataB3_Sheet1})
        Me.fpTimingDataB3.Size = New System.Drawing.Size(464, 219)
        Me.fpTimingDataB3.TabIndex = 331
        Me.tooToolTip.SetToolTip(Me.fpTimingDataB3, "Right click for toolbox")
        '
        'ctnFlyOutMenuFPB3
        '
        Me.ctnFlyOutMenuFPB3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem33, Me.ToolStripMenuItem34, Me.ToolStripSeparator4, Me.ClearAllHighlightsToolStripMenuItem})
        Me.ctnFlyOutMenuFPB3.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuFPB3.ShowCheckMargin = True
        Me.ctnFlyOutMenuFPB3.ShowImageMargin = False
        Me.ctnFlyOutMenuFPB3.Size = New System.Drawing.Size(204, 76)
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
        'fpTimingDataB3_Sheet1
        '
        Me.fpTimingDataB3_Sheet1.Reset()
        Me.fpTimingDataB3_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.fpTimingDataB3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpTimingDataB3_Sheet1.ColumnCount = 5
        Me.fpTimingDataB3_Sheet1.RowCount = 1
        TextCellType1.DecimalPlaces = 0
        Me.fpTimingDataB3_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.fpTimingDataB3_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB3_Sheet1.Columns.Get(1).CellType = GeneralCellType1
        Me.fpTimingDataB3_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpTimingDataB3_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB3_Sheet1.Columns.Get(2).CellType = GeneralCellType2
        Me.fpTimingDataB3_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpTimingDataB3_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType1.DecimalPlaces = 0
        Me.fpTimingDataB3_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.fpTimingDataB3_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpTimingDataB3_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType2.DecimalPlaces = 0
        Me.fpTimingDataB3_Sheet1.Columns.Get(4).CellType = NumberCellType2
        Me.fpTimingDataB3_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpTimingDataB3_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpTimingDataB3_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.fpTimingDataB3_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpTimingDataB3_Sheet1.RowHeader.Columns.Get(0).Width = 95.0!
        Me.fpTimingDataB3_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmButton3MDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.nicButton3)
        Me.Controls.Add(Me.fpTimingDataB3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmButton3MDI"
        Me.Text = "Button 3"
        CType(Me.nicButton3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuB3.ResumeLayout(False)
        CType(Me.curButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpTimingDataB3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuFPB3.ResumeLayout(False)
        CType(Me.fpTimingDataB3_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nicButton3 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents ScatterPlot3 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis3 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis3 As NationalInstruments.UI.YAxis
    Friend WithEvents fpTimingDataB3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpTimingDataB3_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctnFlyOutMenuFPB3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctnFlyOutMenuB3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tooToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents curButton3 As NationalInstruments.UI.XYCursor
    Friend WithEvents ShowButtonPlotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HighlightDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowCursorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearAllHighlightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
