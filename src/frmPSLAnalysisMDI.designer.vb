Partial Class frmPSLAnalysisMDI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPSLAnalysisMDI))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatusBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatusUpdate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.prgProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblRAMCPU = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportPSLFileMetaDataSettingsToTABFiletxtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportPSLFileMetaDataSettingsToExcelFilexlsxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportQUARORIXDataForToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button5ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportQUARORIXDataToExcelFilexlsxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Buttn1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button4ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button5ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyButtonForceGraphToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button5ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyQUARORIXLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyPSLFileMetaDataSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertPSLFileToTabFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitPSLFileIntoEqualPartspslToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1GraphDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2GraphDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3GraphDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button4GraphDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button5GraphDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.GlobalDebugWindowlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefaultPositonsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.tmrHideProgressBar = New System.Windows.Forms.Timer(Me.components)
        Me.cmdFreeMemory = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusBar, Me.lblStatusUpdate, Me.prgProgressBar, Me.lblRAMCPU})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 707)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1350, 22)
        Me.StatusStrip1.TabIndex = 212
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatusBar
        '
        Me.lblStatusBar.Name = "lblStatusBar"
        Me.lblStatusBar.Size = New System.Drawing.Size(42, 17)
        Me.lblStatusBar.Text = "Status:"
        '
        'lblStatusUpdate
        '
        Me.lblStatusUpdate.AutoSize = False
        Me.lblStatusUpdate.Name = "lblStatusUpdate"
        Me.lblStatusUpdate.Size = New System.Drawing.Size(400, 17)
        Me.lblStatusUpdate.Text = "Ready"
        Me.lblStatusUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'prgProgressBar
        '
        Me.prgProgressBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.prgProgressBar.AutoSize = False
        Me.prgProgressBar.MarqueeAnimationSpeed = 50
        Me.prgProgressBar.Name = "prgProgressBar"
        Me.prgProgressBar.Size = New System.Drawing.Size(500, 16)
        Me.prgProgressBar.Step = 5
        '
        'lblRAMCPU
        '
        Me.lblRAMCPU.Name = "lblRAMCPU"
        Me.lblRAMCPU.Size = New System.Drawing.Size(89, 17)
        Me.lblRAMCPU.Text = "RAM: - / CPU: -"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ViewToolStripMenuItem, Me.WindowToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1350, 24)
        Me.MenuStrip1.TabIndex = 214
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ToolStripSeparator2, Me.ExportPSLFileMetaDataSettingsToTABFiletxtToolStripMenuItem, Me.ExportPSLFileMetaDataSettingsToExcelFilexlsxToolStripMenuItem, Me.ToolStripSeparator4, Me.ExportQUARORIXDataForToolStripMenuItem, Me.ExportQUARORIXDataToExcelFilexlsxToolStripMenuItem, Me.ToolStripSeparator3, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(367, 22)
        Me.OpenToolStripMenuItem.Text = "Open QUARORIX Log File (*.psl)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(364, 6)
        '
        'ExportPSLFileMetaDataSettingsToTABFiletxtToolStripMenuItem
        '
        Me.ExportPSLFileMetaDataSettingsToTABFiletxtToolStripMenuItem.Image = CType(resources.GetObject("ExportPSLFileMetaDataSettingsToTABFiletxtToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportPSLFileMetaDataSettingsToTABFiletxtToolStripMenuItem.Name = "ExportPSLFileMetaDataSettingsToTABFiletxtToolStripMenuItem"
        Me.ExportPSLFileMetaDataSettingsToTABFiletxtToolStripMenuItem.Size = New System.Drawing.Size(367, 22)
        Me.ExportPSLFileMetaDataSettingsToTABFiletxtToolStripMenuItem.Text = "Export PSL File MetaData && Settings to TAB File (*.txt)"
        '
        'ExportPSLFileMetaDataSettingsToExcelFilexlsxToolStripMenuItem
        '
        Me.ExportPSLFileMetaDataSettingsToExcelFilexlsxToolStripMenuItem.Image = CType(resources.GetObject("ExportPSLFileMetaDataSettingsToExcelFilexlsxToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportPSLFileMetaDataSettingsToExcelFilexlsxToolStripMenuItem.Name = "ExportPSLFileMetaDataSettingsToExcelFilexlsxToolStripMenuItem"
        Me.ExportPSLFileMetaDataSettingsToExcelFilexlsxToolStripMenuItem.Size = New System.Drawing.Size(367, 22)
        Me.ExportPSLFileMetaDataSettingsToExcelFilexlsxToolStripMenuItem.Text = "Export PSL File MetaData && Settings to Excel File (*.xlsx)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(364, 6)
        '
        'ExportQUARORIXDataForToolStripMenuItem
        '
        Me.ExportQUARORIXDataForToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1ToolStripMenuItem2, Me.Button2ToolStripMenuItem2, Me.Button3ToolStripMenuItem3, Me.Button4ToolStripMenuItem1, Me.Button5ToolStripMenuItem2})
        Me.ExportQUARORIXDataForToolStripMenuItem.Image = CType(resources.GetObject("ExportQUARORIXDataForToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportQUARORIXDataForToolStripMenuItem.Name = "ExportQUARORIXDataForToolStripMenuItem"
        Me.ExportQUARORIXDataForToolStripMenuItem.Size = New System.Drawing.Size(367, 22)
        Me.ExportQUARORIXDataForToolStripMenuItem.Text = "Export QUARORIX Data to TAB File (*.txt) For..."
        '
        'Button1ToolStripMenuItem2
        '
        Me.Button1ToolStripMenuItem2.Name = "Button1ToolStripMenuItem2"
        Me.Button1ToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.Button1ToolStripMenuItem2.Text = "Button 1"
        '
        'Button2ToolStripMenuItem2
        '
        Me.Button2ToolStripMenuItem2.Name = "Button2ToolStripMenuItem2"
        Me.Button2ToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.Button2ToolStripMenuItem2.Text = "Button 2"
        '
        'Button3ToolStripMenuItem3
        '
        Me.Button3ToolStripMenuItem3.Name = "Button3ToolStripMenuItem3"
        Me.Button3ToolStripMenuItem3.Size = New System.Drawing.Size(152, 22)
        Me.Button3ToolStripMenuItem3.Text = "Button 3"
        '
        'Button4ToolStripMenuItem1
        '
        Me.Button4ToolStripMenuItem1.Name = "Button4ToolStripMenuItem1"
        Me.Button4ToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.Button4ToolStripMenuItem1.Text = "Button 4"
        '
        'Button5ToolStripMenuItem2
        '
        Me.Button5ToolStripMenuItem2.Name = "Button5ToolStripMenuItem2"
        Me.Button5ToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.Button5ToolStripMenuItem2.Text = "Button 5"
        '
        'ExportQUARORIXDataToExcelFilexlsxToolStripMenuItem
        '
        Me.ExportQUARORIXDataToExcelFilexlsxToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Buttn1ToolStripMenuItem, Me.Button2ToolStripMenuItem3, Me.Button3ToolStripMenuItem4, Me.Button4ToolStripMenuItem2, Me.Button5ToolStripMenuItem3})
        Me.ExportQUARORIXDataToExcelFilexlsxToolStripMenuItem.Image = CType(resources.GetObject("ExportQUARORIXDataToExcelFilexlsxToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportQUARORIXDataToExcelFilexlsxToolStripMenuItem.Name = "ExportQUARORIXDataToExcelFilexlsxToolStripMenuItem"
        Me.ExportQUARORIXDataToExcelFilexlsxToolStripMenuItem.Size = New System.Drawing.Size(367, 22)
        Me.ExportQUARORIXDataToExcelFilexlsxToolStripMenuItem.Text = "Export QUARORIX Data to Excel File (*.xlsx)"
        '
        'Buttn1ToolStripMenuItem
        '
        Me.Buttn1ToolStripMenuItem.Name = "Buttn1ToolStripMenuItem"
        Me.Buttn1ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Buttn1ToolStripMenuItem.Text = "Button 1"
        '
        'Button2ToolStripMenuItem3
        '
        Me.Button2ToolStripMenuItem3.Name = "Button2ToolStripMenuItem3"
        Me.Button2ToolStripMenuItem3.Size = New System.Drawing.Size(119, 22)
        Me.Button2ToolStripMenuItem3.Text = "Button 2"
        '
        'Button3ToolStripMenuItem4
        '
        Me.Button3ToolStripMenuItem4.Name = "Button3ToolStripMenuItem4"
        Me.Button3ToolStripMenuItem4.Size = New System.Drawing.Size(119, 22)
        Me.Button3ToolStripMenuItem4.Text = "Button 3"
        '
        'Button4ToolStripMenuItem2
        '
        Me.Button4ToolStripMenuItem2.Name = "Button4ToolStripMenuItem2"
        Me.Button4ToolStripMenuItem2.Size = New System.Drawing.Size(119, 22)
        Me.Button4ToolStripMenuItem2.Text = "Button 4"
        '
        'Button5ToolStripMenuItem3
        '
        Me.Button5ToolStripMenuItem3.Name = "Button5ToolStripMenuItem3"
        Me.Button5ToolStripMenuItem3.Size = New System.Drawing.Size(119, 22)
        Me.Button5ToolStripMenuItem3.Text = "Button 5"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(364, 6)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Image = CType(resources.GetObject("CloseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CloseToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(367, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyButtonForceGraphToolStripMenuItem, Me.CopyQUARORIXLogToolStripMenuItem, Me.ToolStripSeparator6, Me.CopyPSLFileMetaDataSettingsToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'CopyButtonForceGraphToolStripMenuItem
        '
        Me.CopyButtonForceGraphToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1ToolStripMenuItem1, Me.Button2ToolStripMenuItem1, Me.Button3ToolStripMenuItem1, Me.Button3ToolStripMenuItem2, Me.Button5ToolStripMenuItem1})
        Me.CopyButtonForceGraphToolStripMenuItem.Image = CType(resources.GetObject("CopyButtonForceGraphToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyButtonForceGraphToolStripMenuItem.Name = "CopyButtonForceGraphToolStripMenuItem"
        Me.CopyButtonForceGraphToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.CopyButtonForceGraphToolStripMenuItem.Text = "Copy Graph"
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
        'Button3ToolStripMenuItem2
        '
        Me.Button3ToolStripMenuItem2.Name = "Button3ToolStripMenuItem2"
        Me.Button3ToolStripMenuItem2.Size = New System.Drawing.Size(119, 22)
        Me.Button3ToolStripMenuItem2.Text = "Button 4"
        '
        'Button5ToolStripMenuItem1
        '
        Me.Button5ToolStripMenuItem1.Name = "Button5ToolStripMenuItem1"
        Me.Button5ToolStripMenuItem1.Size = New System.Drawing.Size(119, 22)
        Me.Button5ToolStripMenuItem1.Text = "Button 5"
        '
        'CopyQUARORIXLogToolStripMenuItem
        '
        Me.CopyQUARORIXLogToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1ToolStripMenuItem, Me.Button2ToolStripMenuItem, Me.Button3ToolStripMenuItem, Me.Button4ToolStripMenuItem, Me.Button5ToolStripMenuItem})
        Me.CopyQUARORIXLogToolStripMenuItem.Image = CType(resources.GetObject("CopyQUARORIXLogToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyQUARORIXLogToolStripMenuItem.Name = "CopyQUARORIXLogToolStripMenuItem"
        Me.CopyQUARORIXLogToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.CopyQUARORIXLogToolStripMenuItem.Text = "Copy Force Data"
        '
        'Button1ToolStripMenuItem
        '
        Me.Button1ToolStripMenuItem.Name = "Button1ToolStripMenuItem"
        Me.Button1ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Button1ToolStripMenuItem.Text = "Button 1"
        '
        'Button2ToolStripMenuItem
        '
        Me.Button2ToolStripMenuItem.Name = "Button2ToolStripMenuItem"
        Me.Button2ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Button2ToolStripMenuItem.Text = "Button 2"
        '
        'Button3ToolStripMenuItem
        '
        Me.Button3ToolStripMenuItem.Name = "Button3ToolStripMenuItem"
        Me.Button3ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Button3ToolStripMenuItem.Text = "Button 3"
        '
        'Button4ToolStripMenuItem
        '
        Me.Button4ToolStripMenuItem.Name = "Button4ToolStripMenuItem"
        Me.Button4ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Button4ToolStripMenuItem.Text = "Button 4"
        '
        'Button5ToolStripMenuItem
        '
        Me.Button5ToolStripMenuItem.Name = "Button5ToolStripMenuItem"
        Me.Button5ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.Button5ToolStripMenuItem.Text = "Button 5"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(254, 6)
        '
        'CopyPSLFileMetaDataSettingsToolStripMenuItem
        '
        Me.CopyPSLFileMetaDataSettingsToolStripMenuItem.Image = CType(resources.GetObject("CopyPSLFileMetaDataSettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyPSLFileMetaDataSettingsToolStripMenuItem.Name = "CopyPSLFileMetaDataSettingsToolStripMenuItem"
        Me.CopyPSLFileMetaDataSettingsToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.CopyPSLFileMetaDataSettingsToolStripMenuItem.Text = "Copy PSL File MetaData && Settings"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConvertPSLFileToTabFileToolStripMenuItem, Me.SplitPSLFileIntoEqualPartspslToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'ConvertPSLFileToTabFileToolStripMenuItem
        '
        Me.ConvertPSLFileToTabFileToolStripMenuItem.Image = CType(resources.GetObject("ConvertPSLFileToTabFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConvertPSLFileToTabFileToolStripMenuItem.Name = "ConvertPSLFileToTabFileToolStripMenuItem"
        Me.ConvertPSLFileToTabFileToolStripMenuItem.Size = New System.Drawing.Size(472, 22)
        Me.ConvertPSLFileToTabFileToolStripMenuItem.Text = "Convert PSL File (*.psl) to TAB File (*.txt)"
        '
        'SplitPSLFileIntoEqualPartspslToolStripMenuItem
        '
        Me.SplitPSLFileIntoEqualPartspslToolStripMenuItem.Image = CType(resources.GetObject("SplitPSLFileIntoEqualPartspslToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SplitPSLFileIntoEqualPartspslToolStripMenuItem.Name = "SplitPSLFileIntoEqualPartspslToolStripMenuItem"
        Me.SplitPSLFileIntoEqualPartspslToolStripMenuItem.Size = New System.Drawing.Size(472, 22)
        Me.SplitPSLFileIntoEqualPartspslToolStripMenuItem.Text = "Split PSL File into Multiple Files of 500k Samples (*.psl), e.g. PART 1, PART 2..." &
    ""
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1GraphDataToolStripMenuItem, Me.Button2GraphDataToolStripMenuItem, Me.Button3GraphDataToolStripMenuItem, Me.Button4GraphDataToolStripMenuItem, Me.Button5GraphDataToolStripMenuItem, Me.ToolStripSeparator5, Me.GlobalDebugWindowlToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'Button1GraphDataToolStripMenuItem
        '
        Me.Button1GraphDataToolStripMenuItem.Checked = True
        Me.Button1GraphDataToolStripMenuItem.CheckOnClick = True
        Me.Button1GraphDataToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Button1GraphDataToolStripMenuItem.Name = "Button1GraphDataToolStripMenuItem"
        Me.Button1GraphDataToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.Button1GraphDataToolStripMenuItem.Text = "Button 1 Graph && Data"
        '
        'Button2GraphDataToolStripMenuItem
        '
        Me.Button2GraphDataToolStripMenuItem.Checked = True
        Me.Button2GraphDataToolStripMenuItem.CheckOnClick = True
        Me.Button2GraphDataToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Button2GraphDataToolStripMenuItem.Name = "Button2GraphDataToolStripMenuItem"
        Me.Button2GraphDataToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.Button2GraphDataToolStripMenuItem.Text = "Button 2 Graph && Data"
        '
        'Button3GraphDataToolStripMenuItem
        '
        Me.Button3GraphDataToolStripMenuItem.Checked = True
        Me.Button3GraphDataToolStripMenuItem.CheckOnClick = True
        Me.Button3GraphDataToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Button3GraphDataToolStripMenuItem.Name = "Button3GraphDataToolStripMenuItem"
        Me.Button3GraphDataToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.Button3GraphDataToolStripMenuItem.Text = "Button 3 Graph && Data"
        '
        'Button4GraphDataToolStripMenuItem
        '
        Me.Button4GraphDataToolStripMenuItem.Checked = True
        Me.Button4GraphDataToolStripMenuItem.CheckOnClick = True
        Me.Button4GraphDataToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Button4GraphDataToolStripMenuItem.Name = "Button4GraphDataToolStripMenuItem"
        Me.Button4GraphDataToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.Button4GraphDataToolStripMenuItem.Text = "Button 4 Graph && Data"
        '
        'Button5GraphDataToolStripMenuItem
        '
        Me.Button5GraphDataToolStripMenuItem.Checked = True
        Me.Button5GraphDataToolStripMenuItem.CheckOnClick = True
        Me.Button5GraphDataToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Button5GraphDataToolStripMenuItem.Name = "Button5GraphDataToolStripMenuItem"
        Me.Button5GraphDataToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.Button5GraphDataToolStripMenuItem.Text = "Button 5 Graph && Data"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(191, 6)
        Me.ToolStripSeparator5.Visible = False
        '
        'GlobalDebugWindowlToolStripMenuItem
        '
        Me.GlobalDebugWindowlToolStripMenuItem.Image = CType(resources.GetObject("GlobalDebugWindowlToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GlobalDebugWindowlToolStripMenuItem.Name = "GlobalDebugWindowlToolStripMenuItem"
        Me.GlobalDebugWindowlToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.GlobalDebugWindowlToolStripMenuItem.Text = "Global Debug Window"
        Me.GlobalDebugWindowlToolStripMenuItem.Visible = False
        '
        'WindowToolStripMenuItem
        '
        Me.WindowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem, Me.ToolStripSeparator1, Me.DefaultPositonsToolStripMenuItem})
        Me.WindowToolStripMenuItem.Name = "WindowToolStripMenuItem"
        Me.WindowToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.WindowToolStripMenuItem.Text = "&Window"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Image = CType(resources.GetObject("CascadeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Image = CType(resources.GetObject("TileVerticalToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Image = CType(resources.GetObject("TileHorizontalToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Image = CType(resources.GetObject("CloseAllToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Image = CType(resources.GetObject("ArrangeIconsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ArrangeIconsToolStripMenuItem.Text = "&Arrange Icons"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(207, 6)
        '
        'DefaultPositonsToolStripMenuItem
        '
        Me.DefaultPositonsToolStripMenuItem.Image = CType(resources.GetObject("DefaultPositonsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DefaultPositonsToolStripMenuItem.Name = "DefaultPositonsToolStripMenuItem"
        Me.DefaultPositonsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.DefaultPositonsToolStripMenuItem.Text = "Show At Default Positions"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AboutToolStripMenuItem.Text = "&About Software"
        '
        'tmrHideProgressBar
        '
        Me.tmrHideProgressBar.Interval = 2000
        '
        'cmdFreeMemory
        '
        Me.cmdFreeMemory.Location = New System.Drawing.Point(1177, 0)
        Me.cmdFreeMemory.Name = "cmdFreeMemory"
        Me.cmdFreeMemory.Size = New System.Drawing.Size(173, 23)
        Me.cmdFreeMemory.TabIndex = 216
        Me.cmdFreeMemory.Text = "Free Memory"
        Me.cmdFreeMemory.UseVisualStyleBackColor = True
        Me.cmdFreeMemory.Visible = False
        '
        'frmPSLAnalysisMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.cmdFreeMemory)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmPSLAnalysisMDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pressure Sensitive Log Analysis"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
