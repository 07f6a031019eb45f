Imports NationalInstruments.UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimeLockGraphMDI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTimeLockGraphMDI))
        Me.nicButtonGraph = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.ctnFlyOutMenuButtons = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyExperimentDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportLogicAnalyserPlotToImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyLogicAnalyserToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowHideButtonPlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button4ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button5ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CursorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.HighlightDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button5ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomIn = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnPanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefaultInteractionModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.curButton1 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.curButton2 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot2 = New NationalInstruments.UI.ScatterPlot()
        Me.curButton3 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot3 = New NationalInstruments.UI.ScatterPlot()
        Me.curButton4 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot4 = New NationalInstruments.UI.ScatterPlot()
        Me.curButton5 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot5 = New NationalInstruments.UI.ScatterPlot()
        Me.nicLegend = New NationalInstruments.UI.WindowsForms.Legend()
        Me.LegendItem1 = New NationalInstruments.UI.LegendItem()
        Me.LegendItem2 = New NationalInstruments.UI.LegendItem()
        Me.LegendItem3 = New NationalInstruments.UI.LegendItem()
        Me.LegendItem4 = New NationalInstruments.UI.LegendItem()
        Me.LegendItem5 = New NationalInstruments.UI.LegendItem()
        Me.tooToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nicButtonGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuButtons.SuspendLayout()
        CType(Me.curButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.curButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.curButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.curButton4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.curButton5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nicLegend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nicButtonGraph
        '
        Me.nicButtonGraph.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nicButtonGraph.ContextMenuStrip = Me.ctnFlyOutMenuButtons
        Me.nicButtonGraph.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.curButton1, Me.curButton2, Me.curButton3, Me.curButton4, Me.curButton5})
        Me.nicButtonGraph.Location = New System.Drawing.Point(5, 5)
        Me.nicButtonGraph.Name = "nicButtonGraph"
        Me.nicButtonGraph.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1, Me.ScatterPlot2, Me.ScatterPlot3, Me.ScatterPlot4, Me.ScatterPlot5})
        Me.nicButtonGraph.Size = New System.Drawing.Size(1277, 720)
        Me.nicButtonGraph.TabIndex = 329
        Me.tooToolTip.SetToolTip(Me.nicButtonGraph, "Right click for toolbox")
        Me.nicButtonGraph.UseColorGenerator = True
        Me.nicButtonGraph.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1})
        Me.nicButtonGraph.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        '
        'ctnFlyOutMenuButtons
        '
        Me.ctnFlyOutMenuButtons.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyExperimentDataToolStripMenuItem, Me.ExportLogicAnalyserPlotToImageToolStripMenuItem, Me.CopyLogicAnalyserToClipboardToolStripMenuItem, Me.ToolStripSeparator5, Me.ShowHideButtonPlotToolStripMenuItem, Me.ToolStripSeparator6, Me.CursorToolStripMenuItem, Me.ToolStripSeparator4, Me.HighlightDataToolStripMenuItem, Me.ToolStripSeparator1, Me.ZoomIn, Me.ZoomOutToolStripMenuItem, Me.ToolStripSeparator2, Me.PanToolStripMenuItem, Me.UnPanToolStripMenuItem, Me.ToolStripSeparator3, Me.ZoomAllToolStripMenuItem, Me.ToolStripSeparator22, Me.DefaultInteractionModeToolStripMenuItem})
        Me.ctnFlyOutMenuButtons.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuButtons.ShowCheckMargin = True
        Me.ctnFlyOutMenuButtons.ShowImageMargin = False
        Me.ctnFlyOutMenuButtons.Size = New System.Drawing.Size(308, 310)
        '
        'CopyExperimentDataToolStripMenuItem
        '
        Me.CopyExperimentDataToolStripMenuItem.Name = "CopyExperimentDataToolStripMenuItem"
        Me.CopyExperimentDataToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.CopyExperimentDataToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.CopyExperimentDataToolStripMenuItem.Text = "Copy Experiment Data"
        '
        'ExportLogicAnalyserPlotToImageToolStripMenuItem
        '
        Me.ExportLogicAnalyserPlotToImageToolStripMenuItem.Name = "ExportLogicAnalyserPlotToImageToolStripMenuItem"
        Me.ExportLogicAnalyserPlotToImageToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ExportLogicAnalyserPlotToImageToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.ExportLogicAnalyserPlotToImageToolStripMenuItem.Text = "Copy QUARORIX Log && Timelocked Data"
        '
        'CopyLogicAnalyserToClipboardToolStripMenuItem
        '
        Me.CopyLogicAnalyserToClipboardToolStripMenuItem.Name = "CopyLogicAnalyserToClipboardToolStripMenuItem"
        Me.CopyLogicAnalyserToClipboardToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.CopyLogicAnalyserToClipboardToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.CopyLogicAnalyserToClipboardToolStripMenuItem.Text = "Copy Graph"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(304, 6)
        '
        'ShowHideButtonPlotToolStripMenuItem
        '
        Me.ShowHideButtonPlotToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1ToolStripMenuItem2, Me.Button2ToolStripMenuItem2, Me.Button3ToolStripMenuItem2, Me.Button4ToolStripMenuItem2, Me.Button5ToolStripMenuItem2})
        Me.ShowHideButtonPlotToolStripMenuItem.Name = "ShowHideButtonPlotToolStripMenuItem"
        Me.ShowHideButtonPlotToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.ShowHideButtonPlotToolStripMenuItem.Text = "Show Button Plot"
        '
        'Button1ToolStripMenuItem2
        '
        Me.Button1ToolStripMenuItem2.Checked = True
        Me.Button1ToolStripMenuItem2.CheckOnClick = True
        Me.Button1ToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Button1ToolStripMenuItem2.Name = "Button1ToolStripMenuItem2"
        Me.Button1ToolStripMenuItem2.Size = New System.Drawing.Size(119, 22)
        Me.Button1ToolStripMenuItem2.Text = "Button 1"
        '
        'Button2ToolStripMenuItem2
        '
        Me.Button2ToolStripMenuItem2.Checked = True
        Me.Button2ToolStripMenuItem2.CheckOnClick = True
        Me.Button2ToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Button2ToolStripMenuItem2.Name = "Button2ToolStripMenuItem2"
        Me.Button2ToolStripMenuItem2.Size = New System.Drawing.Size(119, 22)
        Me.Button2ToolStripMenuItem2.Text = "Button 2"
        '
        'Button3ToolStripMenuItem2
        '
        Me.Button3ToolStripMenuItem2.Checked = True
        Me.Button3ToolStripMenuItem2.CheckOnClick = True
        Me.Button3ToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Button3ToolStripMenuItem2.Name = "Button3ToolStripMenuItem2"
        Me.Button3ToolStripMenuItem2.Size = New System.Drawing.Size(119, 22)
        Me.Button3ToolStripMenuItem2.Text = "Button 3"
        '
        'Button4ToolStripMenuItem2
        '
        Me.Button4ToolStripMenuItem2.Checked = True
        Me.Button4ToolStripMenuItem2.CheckOnClick = True
        Me.Button4ToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Button4ToolStripMenuItem2.Name = "Button4ToolStripMenuItem2"
        Me.Button4ToolStripMenuItem2.Size = New System.Drawing.Size(119, 22)
        Me.Button4ToolStripMenuItem2.Text = "Button 4"
        '
        'Button5ToolStripMenuItem2
        '
        Me.Button5ToolStripMenuItem2.Checked = True
        Me.Button5ToolStripMenuItem2.CheckOnClick = True
        Me.Button5ToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Button5ToolStripMenuItem2.Name = "Button5ToolStripMenuItem2"
        Me.Button5ToolStripMenuItem2.Size = New System.Drawing.Size(119, 22)
        Me.Button5ToolStripMenuItem2.Text = "Button 5"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(304, 6)
        '
        'CursorToolStripMenuItem
        '
        Me.CursorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1ToolStripMenuItem, Me.Button2ToolStripMenuItem, Me.Button3ToolStripMenuItem, Me.Button4ToolStripMenuItem, Me.Button5ToolStripMenuItem})
        Me.CursorToolStripMenuItem.Name = "CursorToolStripMenuItem"
        Me.CursorToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.CursorToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.CursorToolStripMenuItem.Text = "Cursors"
        '
        'Button1ToolStripMenuItem
        '
        Me.Button1ToolStripMenuItem.CheckOnClick = True
        Me.Button1ToolStripMenuItem.Name = "Button1ToolStripMenuItem"
        Me.Button1ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Button1ToolStripMenuItem.Text = "Button 1"
        '
        'Button2ToolStripMenuItem
        '
        Me.Button2ToolStripMenuItem.CheckOnClick = True
        Me.Button2ToolStripMenuItem.Name = "Button2ToolStripMenuItem"
        Me.Button2ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Button2ToolStripMenuItem.Text = "Button 2"
        '
        'Button3ToolStripMenuItem
        '
        Me.Button3ToolStripMenuItem.CheckOnClick = True
        Me.Button3ToolStripMenuItem.Name = "Button3ToolStripMenuItem"
        Me.Button3ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Button3ToolStripMenuItem.Text = "Button 3"
        '
        'Button4ToolStripMenuItem
        '
        Me.Button4ToolStripMenuItem.CheckOnClick = True
        Me.Button4ToolStripMenuItem.Name = "Button4ToolStripMenuItem"
        Me.Button4ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Button4ToolStripMenuItem.Text = "Button 4"
        '
        'Button5ToolStripMenuItem
        '
        Me.Button5ToolStripMenuItem.CheckOnClick = True
        Me.Button5ToolStripMenuItem.Name = "Button5ToolStripMenuItem"
        Me.Button5ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Button5ToolStripMenuItem.Text = "Button 5"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(304, 6)
        '
        'HighlightDataToolStripMenuItem
        '
        Me.HighlightDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1ToolStripMenuItem1, Me.Button2ToolStripMenuItem1, Me.Button3ToolStripMenuItem1, Me.Button4ToolStripMenuItem1, Me.Button5ToolStripMenuItem1})
        Me.HighlightDataToolStripMenuItem.Name = "HighlightDataToolStripMenuItem"
        Me.HighlightDataToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.HighlightDataToolStripMenuItem.Text = "Highlight Data"
        '
        'Button1ToolStripMenuItem1
        '
        Me.Button1ToolStripMenuItem1.Name = "Button1ToolStripMenuItem1"
        Me.Button1ToolStripMenuItem1.Size = New System.Drawing.Size(119, 22)
        Me.Button1ToolStripMenuItem1.Text = "Button 1"
        '
        'Button2ToolStripMenuItem1
        '
        Me.Button2ToolStripMenuItem1.Name = "Button2ToolStripMenuItem1"
        Me.Button2ToolStripMenuItem1.Size = New System.Drawing.Size(119, 22)
        Me.Button2ToolStripMenuItem1.Text = "Button 2"
        '
        'Button3ToolStripMenuItem1
        '
        Me.Button3ToolStripMenuItem1.Name = "Button3ToolStripMenuItem1"
        Me.Button3ToolStripMenuItem1.Size = New System.Drawing.Size(119, 22)
        Me.Button3ToolStripMenuItem1.Text = "Button 3"
        '
        'Button4ToolStripMenuItem1
        '
        Me.Button4ToolStripMenuItem1.Name = "Button4ToolStripMenuItem1"
        Me.Button4ToolStripMenuItem1.Size = New System.Drawing.Size(119, 22)
        Me.Button4ToolStripMenuItem1.Text = "Button 4"
        '
        'Button5ToolStripMenuItem1
        '
        Me.Button5ToolStripMenuItem1.Name = "Button5ToolStripMenuItem1"
        Me.Button5ToolStripMenuItem1.Size = New System.Drawing.Size(119, 22)
        Me.Button5ToolStripMenuItem1.Text = "Button 5"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(304, 6)
        '
        'ZoomIn
        '
        Me.ZoomIn.Name = "ZoomIn"
        Me.ZoomIn.ShortcutKeyDisplayString = "+"
        Me.ZoomIn.Size = New System.Drawing.Size(307, 22)
        Me.ZoomIn.Text = "Zoom In"
        '
        'ZoomOutToolStripMenuItem
        '
        Me.ZoomOutToolStripMenuItem.Name = "ZoomOutToolStripMenuItem"
        Me.ZoomOutToolStripMenuItem.ShortcutKeyDisplayString = "-"
        Me.ZoomOutToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.ZoomOutToolStripMenuItem.Text = "Zoom Out"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(304, 6)
        '
        'PanToolStripMenuItem
        '
        Me.PanToolStripMenuItem.Name = "PanToolStripMenuItem"
        Me.PanToolStripMenuItem.ShortcutKeyDisplayString = "P"
        Me.PanToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.PanToolStripMenuItem.Text = "Pan"
        '
        'UnPanToolStripMenuItem
        '
        Me.UnPanToolStripMenuItem.Name = "UnPanToolStripMenuItem"
        Me.UnPanToolStripMenuItem.ShortcutKeyDisplayString = "-"
        Me.UnPanToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.UnPanToolStripMenuItem.Text = "Un-Pan"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(304, 6)
        '
        'ZoomAllToolStripMenuItem
        '
        Me.ZoomAllToolStripMenuItem.Name = "ZoomAllToolStripMenuItem"
        Me.ZoomAllToolStripMenuItem.ShortcutKeyDisplayString = "0"
        Me.ZoomAllToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.ZoomAllToolStripMenuItem.Text = "Zoom All"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(304, 6)
        Me.ToolStripSeparator22.Visible = False
        '
        'DefaultInteractionModeToolStripMenuItem
        '
        Me.DefaultInteractionModeToolStripMenuItem.Name = "DefaultInteractionModeToolStripMenuItem"
        Me.DefaultInteractionModeToolStripMenuItem.ShortcutKeyDisplayString = "D"
        Me.DefaultInteractionModeToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.DefaultInteractionModeToolStripMenuItem.Text = "Default Interaction Mode"
        Me.DefaultInteractionModeToolStripMenuItem.Visible = False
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
        '
        'curButton2
        '
        Me.curButton2.Color = System.Drawing.Color.Red
        Me.curButton2.LabelVisible = True
        Me.curButton2.LabelYFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        Me.curButton2.Plot = Me.ScatterPlot2
        Me.curButton2.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.curButton2.Visible = False
        '
        'ScatterPlot2
        '
        Me.ScatterPlot2.ToolTipsEnabled = True
        Me.ScatterPlot2.XAxis = Me.XAxis1
        Me.ScatterPlot2.YAxis = Me.YAxis1
        '
        'curButton3
        '
        Me.curButton3.LabelVisible = True
        Me.curButton3.LabelYFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        Me.curButton3.Plot = Me.ScatterPlot3
        Me.curButton3.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.curButton3.Visible = False
        '
        'ScatterPlot3
        '
        Me.ScatterPlot3.ToolTipsEnabled = True
        Me.ScatterPlot3.XAxis = Me.XAxis1
        Me.ScatterPlot3.YAxis = Me.YAxis1
        '
        'curButton4
        '
        Me.curButton4.Color = System.Drawing.Color.Cyan
        Me.curButton4.LabelVisible = True
        Me.curButton4.LabelYFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        Me.curButton4.Plot = Me.ScatterPlot4
        Me.curButton4.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.curButton4.Visible = False
        '
        'ScatterPlot4
        '
        Me.ScatterPlot4.ToolTipsEnabled = True
        Me.ScatterPlot4.XAxis = Me.XAxis1
        Me.ScatterPlot4.YAxis = Me.YAxis1
        '
        'curButton5
        '
        Me.curButton5.Color = System.Drawing.Color.Yellow
        Me.curButton5.LabelVisible = True
        Me.curButton5.LabelYFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "########")
        Me.curButton5.Plot = Me.ScatterPlot5
        Me.curButton5.SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint
        Me.curButton5.Visible = False
        '
        'ScatterPlot5
        '
        Me.ScatterPlot5.ToolTipsEnabled = True
        Me.ScatterPlot5.XAxis = Me.XAxis1
        Me.ScatterPlot5.YAxis = Me.YAxis1
        '
        'nicLegend
        '
        Me.nicLegend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nicLegend.Caption = "Button No"
        Me.nicLegend.CaptionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nicLegend.Items.AddRange(New NationalInstruments.UI.LegendItem() {Me.LegendItem1, Me.LegendItem2, Me.LegendItem3, Me.LegendItem4, Me.LegendItem5})
        Me.nicLegend.Location = New System.Drawing.Point(1284, 1)
        Me.nicLegend.Name = "nicLegend"
        Me.nicLegend.Size = New System.Drawing.Size(64, 176)
        Me.nicLegend.TabIndex = 330
        '
        'LegendItem1
        '
        Me.LegendItem1.Source = Me.ScatterPlot1
        Me.LegendItem1.Text = "1"
        '
        'LegendItem2
        '
        Me.LegendItem2.Source = Me.ScatterPlot2
        Me.LegendItem2.Text = "2"
        '
        'LegendItem3
        '
        Me.LegendItem3.Source = Me.ScatterPlot3
        Me.LegendItem3.Text = "3"
        '
        'LegendItem4
        '
        Me.LegendItem4.Source = Me.ScatterPlot4
        Me.LegendItem4.Text = "4"
        '
        'LegendItem5
        '
        Me.LegendItem5.Source = Me.ScatterPlot5
        Me.LegendItem5.Text = "5"
        '
        'frmTimeLockGraphMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.nicLegend)
        Me.Controls.Add(Me.nicButtonGraph)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTimeLockGraphMDI"
        Me.Text = "Button Force Activity Plotted Against QUARORIX Log Sample Number"
        CType(Me.nicButtonGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuButtons.ResumeLayout(False)
        CType(Me.curButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.curButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.curButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.curButton4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.curButton5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nicLegend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nicButtonGraph As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents ScatterPlot1 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents ScatterPlot2 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents ScatterPlot3 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents ScatterPlot4 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents ScatterPlot5 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents ctnFlyOutMenuButtons As System.Windows.Forms.ContextMenuStrip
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
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DefaultInteractionModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyExperimentDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents curButton1 As XYCursor
    Friend WithEvents CursorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents curButton2 As XYCursor
    Friend WithEvents curButton3 As XYCursor
    Friend WithEvents curButton4 As XYCursor
    Friend WithEvents curButton5 As XYCursor
    Friend WithEvents nicLegend As NationalInstruments.UI.WindowsForms.Legend
    Friend WithEvents LegendItem1 As NationalInstruments.UI.LegendItem
    Friend WithEvents LegendItem2 As NationalInstruments.UI.LegendItem
    Friend WithEvents LegendItem3 As NationalInstruments.UI.LegendItem
    Friend WithEvents LegendItem4 As NationalInstruments.UI.LegendItem
    Friend WithEvents LegendItem5 As NationalInstruments.UI.LegendItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HighlightDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowHideButtonPlotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button3ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tooToolTip As System.Windows.Forms.ToolTip
End Class
