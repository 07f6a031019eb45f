<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimeLockExpGenMDI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTimeLockExpGenMDI))
        Me.fpExpGen = New FarPoint.Win.Spread.FpSpread()
        Me.ctnFlyOutMenuExpGen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyExperimentDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fpExpGen_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtCSVFilename = New System.Windows.Forms.TextBox()
        Me.tooToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.fpExpGen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuExpGen.SuspendLayout()
        CType(Me.fpExpGen_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fpExpGen
        '
        Me.fpExpGen.AccessibleDescription = "fpRawData, Sheet1, Row 0, Column 0, "
        Me.fpExpGen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fpExpGen.ContextMenuStrip = Me.ctnFlyOutMenuExpGen
        Me.fpExpGen.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpExpGen.Location = New System.Drawing.Point(5, 5)
        Me.fpExpGen.Name = "fpExpGen"
        Me.fpExpGen.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpExpGen_Sheet1})
        Me.fpExpGen.Size = New System.Drawing.Size(1340, 720)
        Me.fpExpGen.TabIndex = 229
        Me.tooToolTip.SetToolTip(Me.fpExpGen, "Right click for toolbox")
        Me.fpExpGen.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ctnFlyOutMenuExpGen
        '
        Me.ctnFlyOutMenuExpGen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyExperimentDataToolStripMenuItem, Me.ToolStripMenuItem34, Me.ToolStripMenuItem33})
        Me.ctnFlyOutMenuExpGen.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuExpGen.ShowCheckMargin = True
        Me.ctnFlyOutMenuExpGen.ShowImageMargin = False
        Me.ctnFlyOutMenuExpGen.Size = New System.Drawing.Size(308, 70)
        '
        'CopyExperimentDataToolStripMenuItem
        '
        Me.CopyExperimentDataToolStripMenuItem.Name = "CopyExperimentDataToolStripMenuItem"
        Me.CopyExperimentDataToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.CopyExperimentDataToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.CopyExperimentDataToolStripMenuItem.Text = "Copy Experiment Data"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(307, 22)
        Me.ToolStripMenuItem34.Text = "Copy QUARORIX Log && Timelocked Data"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(307, 22)
        Me.ToolStripMenuItem33.Text = "Copy Graph"
        '
        'fpExpGen_Sheet1
        '
        Me.fpExpGen_Sheet1.Reset()
        Me.fpExpGen_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpExpGen_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpExpGen_Sheet1.ColumnCount = 0
        Me.fpExpGen_Sheet1.RowCount = 1
        Me.fpExpGen_Sheet1.ActiveColumnIndex = -1
        Me.fpExpGen_Sheet1.ActiveRowIndex = -1
        Me.fpExpGen_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        Me.fpExpGen_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.fpExpGen_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpExpGen_Sheet1.RowHeader.Columns.Get(0).Width = 95.0!
        Me.fpExpGen_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtCSVFilename
        '
        Me.txtCSVFilename.Location = New System.Drawing.Point(5, 705)
        Me.txtCSVFilename.Name = "txtCSVFilename"
        Me.txtCSVFilename.Size = New System.Drawing.Size(1130, 20)
        Me.txtCSVFilename.TabIndex = 233
        Me.txtCSVFilename.Visible = False
        '
        'frmTimeLockExpGenMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.txtCSVFilename)
        Me.Controls.Add(Me.fpExpGen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTimeLockExpGenMDI"
        Me.Text = "Experiment Data"
        CType(Me.fpExpGen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuExpGen.ResumeLayout(False)
        CType(Me.fpExpGen_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fpExpGen As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpExpGen_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtCSVFilename As System.Windows.Forms.TextBox
    Friend WithEvents ctnFlyOutMenuExpGen As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyExperimentDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tooToolTip As System.Windows.Forms.ToolTip
End Class
