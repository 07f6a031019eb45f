<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimeLockQUARORIXDataMDI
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
        Dim Gen40 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim Gen41 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim Num40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Num41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Num42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Num43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Num44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Num45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim Gen42 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim Gen43 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim Gen44 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim Gen45 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim Gen46 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim Gen47 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTimeLockQUARORIXDataMDI))
        Me.txtPSLFilename = New System.Windows.Forms.TextBox
        Me.fpRawData = New FarPoint.Win.Spread.FpSpread
        Me.ctnFlyOutMenuQUARORIX = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyExperimentDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.JumpToPreviousFirstKeyDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JumpToNextFirstKeyDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.JumpToPreviousAllKeysUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GoToNextAllKeysUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ClearAllCallHighlightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.fpRawData_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.tooToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.fpRawData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFlyOutMenuQUARORIX.SuspendLayout()
        CType(Me.fpRawData_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPSLFilename
        '
        Me.txtPSLFilename.Location = New System.Drawing.Point(5, 705)
        Me.txtPSLFilename.Name = "txtPSLFilename"
        Me.txtPSLFilename.Size = New System.Drawing.Size(1149, 20)
        Me.txtPSLFilename.TabIndex = 232
        Me.txtPSLFilename.Visible = False
        '
        'fpRawData
        '
        Me.fpRawData.AccessibleDescription = "fpRawData, Sheet1, Row 0, Column 0, "
        Me.fpRawData.Anchor = CType(((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.fpRawData.ContextMenuStrip = Me.ctnFlyOutMenuQUARORIX
        Me.fpRawData.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpRawData.Location = New System.Drawing.Point(5, 5)
        Me.fpRawData.Name = "fpRawData"
        Me.fpRawData.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpRawData_Sheet1})
        Me.fpRawData.Size = New System.Drawing.Size(1340, 720)
        Me.fpRawData.TabIndex = 234
        Me.tooToolTip.SetToolTip(Me.fpRawData, "Right click for toolbox")
        Me.fpRawData.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ctnFlyOutMenuQUARORIX
        '
        Me.ctnFlyOutMenuQUARORIX.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyExperimentDataToolStripMenuItem, Me.ToolStripMenuItem34, Me.ToolStripMenuItem33, Me.ToolStripSeparator1, Me.JumpToPreviousFirstKeyDownToolStripMenuItem, Me.JumpToNextFirstKeyDownToolStripMenuItem, Me.ToolStripSeparator2, Me.JumpToPreviousAllKeysUpToolStripMenuItem, Me.GoToNextAllKeysUpToolStripMenuItem, Me.ToolStripSeparator3, Me.ClearAllCallHighlightsToolStripMenuItem})
        Me.ctnFlyOutMenuQUARORIX.Name = "ctnFlyOutMenu"
        Me.ctnFlyOutMenuQUARORIX.ShowCheckMargin = True
        Me.ctnFlyOutMenuQUARORIX.ShowImageMargin = False
        Me.ctnFlyOutMenuQUARORIX.Size = New System.Drawing.Size(308, 198)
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(304, 6)
        '
        'JumpToPreviousFirstKeyDownToolStripMenuItem
        '
        Me.JumpToPreviousFirstKeyDownToolStripMenuItem.Name = "JumpToPreviousFirstKeyDownToolStripMenuItem"
        Me.JumpToPreviousFirstKeyDownToolStripMenuItem.ShortcutKeyDisplayString = "F5"
        Me.JumpToPreviousFirstKeyDownToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.JumpToPreviousFirstKeyDownToolStripMenuItem.Text = "Go to Previous First Key Down"
        '
        'JumpToNextFirstKeyDownToolStripMenuItem
        '
        Me.JumpToNextFirstKeyDownToolStripMenuItem.Name = "JumpToNextFirstKeyDownToolStripMenuItem"
        Me.JumpToNextFirstKeyDownToolStripMenuItem.ShortcutKeyDisplayString = "F6"
        Me.JumpToNextFirstKeyDownToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.JumpToNextFirstKeyDownToolStripMenuItem.Text = "Go to Next First Key Down"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(304, 6)
        '
        'JumpToPreviousAllKeysUpToolStripMenuItem
        '
        Me.JumpToPreviousAllKeysUpToolStripMenuItem.Name = "JumpToPreviousAllKeysUpToolStripMenuItem"
        Me.JumpToPreviousAllKeysUpToolStripMenuItem.ShortcutKeyDisplayString = "F7"
        Me.JumpToPreviousAllKeysUpToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.JumpToPreviousAllKeysUpToolStripMenuItem.Text = "Go to to Previous All Keys Up"
        '
        'GoToNextAllKeysUpToolStripMenuItem
        '
        Me.GoToNextAllKeysUpToolStripMenuItem.Name = "GoToNextAllKeysUpToolStripMenuItem"
        Me.GoToNextAllKeysUpToolStripMenuItem.ShortcutKeyDisplayString = "F8"
        Me.GoToNextAllKeysUpToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.GoToNextAllKeysUpToolStripMenuItem.Text = "Go to Next All Keys Up"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(304, 6)
        '
        'ClearAllCallHighlightsToolStripMenuItem
        '
        Me.ClearAllCallHighlightsToolStripMenuItem.Name = "ClearAllCallHighlightsToolStripMenuItem"
        Me.ClearAllCallHighlightsToolStripMenuItem.ShortcutKeyDisplayString = "DEL"
        Me.ClearAllCallHighlightsToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.ClearAllCallHighlightsToolStripMenuItem.Text = "Clear All Highlights"
        '
        'fpRawData_Sheet1
        '
        Me.fpRawData_Sheet1.Reset()
        Me.fpRawData_Sheet1.SheetName = "Sheet1"
        Me.fpRawData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpRawData_Sheet1.ColumnCount = 14
        Me.fpRawData_Sheet1.RowCount = 1
        Me.fpRawData_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Cells.Get(0, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        Me.fpRawData_Sheet1.Columns.Get(0).CellType = Gen40
        Me.fpRawData_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpRawData_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(0).Width = 241.0!
        Me.fpRawData_Sheet1.Columns.Get(1).CellType = Gen41
        Me.fpRawData_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpRawData_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(1).Width = 160.0!
        Num40.DecimalPlaces = 4
        Me.fpRawData_Sheet1.Columns.Get(2).CellType = Num40
        Me.fpRawData_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpRawData_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(2).Width = 99.0!
        Num41.DecimalPlaces = 0
        Me.fpRawData_Sheet1.Columns.Get(3).CellType = Num41
        Me.fpRawData_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpRawData_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(3).Width = 20.0!
        Num42.DecimalPlaces = 0
        Me.fpRawData_Sheet1.Columns.Get(4).CellType = Num42
        Me.fpRawData_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpRawData_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(4).Width = 20.0!
        Num43.DecimalPlaces = 0
        Me.fpRawData_Sheet1.Columns.Get(5).CellType = Num43
        Me.fpRawData_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpRawData_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(5).Width = 20.0!
        Num44.DecimalPlaces = 0
        Me.fpRawData_Sheet1.Columns.Get(6).CellType = Num44
        Me.fpRawData_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpRawData_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(6).Width = 20.0!
        Num45.DecimalPlaces = 0
        Me.fpRawData_Sheet1.Columns.Get(7).CellType = Num45
        Me.fpRawData_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpRawData_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(7).Width = 20.0!
        Me.fpRawData_Sheet1.Columns.Get(8).CellType = Gen42
        Me.fpRawData_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(8).Width = 20.0!
        Me.fpRawData_Sheet1.Columns.Get(9).CellType = Gen43
        Me.fpRawData_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(9).Width = 20.0!
        Me.fpRawData_Sheet1.Columns.Get(10).CellType = Gen44
        Me.fpRawData_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(10).Width = 20.0!
        Me.fpRawData_Sheet1.Columns.Get(11).CellType = Gen45
        Me.fpRawData_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpRawData_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(11).Width = 20.0!
        Me.fpRawData_Sheet1.Columns.Get(12).CellType = Gen46
        Me.fpRawData_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(12).Width = 20.0!
        Me.fpRawData_Sheet1.Columns.Get(13).CellType = Gen47
        Me.fpRawData_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fpRawData_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpRawData_Sheet1.Columns.Get(13).Width = 20.0!
        Me.fpRawData_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.fpRawData_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpRawData_Sheet1.RowHeader.Columns.Get(0).Width = 95.0!
        Me.fpRawData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmTimeLockQUARORIXDataMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.txtPSLFilename)
        Me.Controls.Add(Me.fpRawData)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTimeLockQUARORIXDataMDI"
        Me.Text = "QUARORIX Log & Timelocked Data"
        CType(Me.fpRawData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFlyOutMenuQUARORIX.ResumeLayout(False)
        CType(Me.fpRawData_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPSLFilename As System.Windows.Forms.TextBox
    Friend WithEvents fpRawData As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpRawData_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctnFlyOutMenuQUARORIX As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyExperimentDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents JumpToPreviousFirstKeyDownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JumpToNextFirstKeyDownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JumpToPreviousAllKeysUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoToNextAllKeysUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearAllCallHighlightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tooToolTip As System.Windows.Forms.ToolTip
End Class
