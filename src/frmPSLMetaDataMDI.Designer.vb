<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPSLMetaDataMDI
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
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType3 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPSLMetaDataMDI))
        Me.fpPSLMetaData = New FarPoint.Win.Spread.FpSpread()
        Me.ctnFPPSLMetaData = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fpPSLMetaData_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tooToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.fpPSLMetaData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctnFPPSLMetaData.SuspendLayout()
        CType(Me.fpPSLMetaData_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fpPSLMetaData
        '
        Me.fpPSLMetaData.AccessibleDescription = "fpPSLMetaData, Sheet1, Row 0, Column 0, "
        Me.fpPSLMetaData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fpPSLMetaData.ContextMenuStrip = Me.ctnFPPSLMetaData
        Me.fpPSLMetaData.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpPSLMetaData.Location = New System.Drawing.Point(5, 7)
        Me.fpPSLMetaData.Name = "fpPSLMetaData"
        Me.fpPSLMetaData.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpPSLMetaData_Sheet1})
        Me.fpPSLMetaData.Size = New System.Drawing.Size(1340, 717)
        Me.fpPSLMetaData.TabIndex = 325
        Me.tooToolTip.SetToolTip(Me.fpPSLMetaData, "Right click for toolbox")
        '
        'ctnFPPSLMetaData
        '
        Me.ctnFPPSLMetaData.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem34})
        Me.ctnFPPSLMetaData.Name = "ctnFlyOutMenu"
        Me.ctnFPPSLMetaData.ShowCheckMargin = True
        Me.ctnFPPSLMetaData.ShowImageMargin = False
        Me.ctnFPPSLMetaData.Size = New System.Drawing.Size(255, 26)
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(254, 22)
        Me.ToolStripMenuItem34.Text = "Copy MetaData && Settings"
        '
        'fpPSLMetaData_Sheet1
        '
        Me.fpPSLMetaData_Sheet1.Reset()
        Me.fpPSLMetaData_Sheet1.SheetName = "Sheet1"
        Me.fpPSLMetaData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpPSLMetaData_Sheet1.ColumnCount = 3
        Me.fpPSLMetaData_Sheet1.RowCount = 1
        Me.fpPSLMetaData_Sheet1.Columns.Get(0).CellType = GeneralCellType1
        Me.fpPSLMetaData_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpPSLMetaData_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpPSLMetaData_Sheet1.Columns.Get(1).CellType = GeneralCellType2
        Me.fpPSLMetaData_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpPSLMetaData_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpPSLMetaData_Sheet1.Columns.Get(2).CellType = GeneralCellType3
        Me.fpPSLMetaData_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpPSLMetaData_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpPSLMetaData_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.fpPSLMetaData_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.fpPSLMetaData_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fpPSLMetaData_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmPSLMetaDataMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.fpPSLMetaData)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPSLMetaDataMDI"
        Me.Text = "PSL File MetaData & Settings"
        CType(Me.fpPSLMetaData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctnFPPSLMetaData.ResumeLayout(False)
        CType(Me.fpPSLMetaData_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fpPSLMetaData As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpPSLMetaData_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctnFPPSLMetaData As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tooToolTip As System.Windows.Forms.ToolTip
End Class
