Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetCOMPortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirmwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyAllSettingsToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ThreadPriorityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HighToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RealtimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GlobalDebugWindowlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowDebugWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ShowAllReceivedRXDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SerialTerminalWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.IndividualButtonDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndividualButtonLogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndividualButtonSampleCountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PressureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeyboardHIDPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HowDoIUseTheBBTKUSBTTLModuleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutHardwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tooToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonSettings = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonStop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRunner = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonChooseRecordFile = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRecordFile = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonStopFile = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonLoadFileAndDisplay = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonTimeLock = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonDebug = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripComboRaw = New System.Windows.Forms.ToolStripComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatusBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tmrSerialMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.tmrOpenCOMPort = New System.Windows.Forms.Timer(Me.components)
        Me.tmrButtonStreaming = New System.Windows.Forms.Timer(Me.components)
        Me.tmrGetSettings = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRunner = New System.Windows.Forms.Timer(Me.components)
        Me.comPort = New System.IO.Ports.SerialPort(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboCOMPort = New System.Windows.Forms.ComboBox()
        Me.lblSerialSpeed = New System.Windows.Forms.Label()
        Me.cboCOMSpeed = New System.Windows.Forms.ComboBox()
        Me.lblLatencyTimer = New System.Windows.Forms.Label()
        Me.cboPollingRate = New System.Windows.Forms.ComboBox()
        Me.cmdCheckSettings = New System.Windows.Forms.Button()
        Me.cmdDisconnect = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ledConnected = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.ledNotConnected = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.lblCOMPort = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.lblSpeed = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.ledMode = New NationalInstruments.UI.WindowsForms.Led()
        Me.txtMode = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.ledStreamActive = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.ledStreamInactive = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.ledTTLin1 = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.ledTTLin2 = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtSend2 = New System.Windows.Forms.TextBox()
        Me.cmdCopyTX = New System.Windows.Forms.Button()
        Me.cmdClearTX = New System.Windows.Forms.Button()
        Me.chkViewAllRXData = New System.Windows.Forms.CheckBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.rtbSerialReceived = New System.Windows.Forms.RichTextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.rtbReceived = New System.Windows.Forms.TextBox()
        Me.rtbReceive = New System.Windows.Forms.RichTextBox()
        Me.cmdCopySerialReceived = New System.Windows.Forms.Button()
        Me.cmdClearReceive = New System.Windows.Forms.Button()
        Me.cmdDebug = New System.Windows.Forms.Button()
        Me.grpGrphs = New System.Windows.Forms.GroupBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtD1 = New System.Windows.Forms.TextBox()
        Me.txtM1 = New System.Windows.Forms.TextBox()
        Me.txtU1 = New System.Windows.Forms.TextBox()
        Me.swiButton1 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblButton1DataPoints = New System.Windows.Forms.Label()
        Me.cmdButton1Copy = New System.Windows.Forms.Button()
        Me.txtButton1Data = New System.Windows.Forms.TextBox()
        Me.chtButton1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtD2 = New System.Windows.Forms.TextBox()
        Me.txtM2 = New System.Windows.Forms.TextBox()
        Me.txtU2 = New System.Windows.Forms.TextBox()
        Me.swiButton2 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.lblButton2DataPoints = New System.Windows.Forms.Label()
        Me.cmdButton2Copy = New System.Windows.Forms.Button()
        Me.txtButton2Data = New System.Windows.Forms.TextBox()
        Me.chtButton2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtD3 = New System.Windows.Forms.TextBox()
        Me.txtM3 = New System.Windows.Forms.TextBox()
        Me.txtU3 = New System.Windows.Forms.TextBox()
        Me.swiButton3 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.lblButton3DataPoints = New System.Windows.Forms.Label()
        Me.cmdButton3Copy = New System.Windows.Forms.Button()
        Me.txtButton3Data = New System.Windows.Forms.TextBox()
        Me.chtButton3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtD4 = New System.Windows.Forms.TextBox()
        Me.txtM4 = New System.Windows.Forms.TextBox()
        Me.txtU4 = New System.Windows.Forms.TextBox()
        Me.swiButton4 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.lblButton4DataPoints = New System.Windows.Forms.Label()
        Me.cmdButton4Copy = New System.Windows.Forms.Button()
        Me.txtButton4Data = New System.Windows.Forms.TextBox()
        Me.chtButton4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtD5 = New System.Windows.Forms.TextBox()
        Me.txtM5 = New System.Windows.Forms.TextBox()
        Me.txtU5 = New System.Windows.Forms.TextBox()
        Me.swiButton5 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.lblButton5DataPoints = New System.Windows.Forms.Label()
        Me.cmdButton5Copy = New System.Windows.Forms.Button()
        Me.txtButton5Data = New System.Windows.Forms.TextBox()
        Me.chtButton5 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtStreamCutoff = New System.Windows.Forms.TextBox()
        Me.cmdStreamCutoff = New System.Windows.Forms.Button()
        Me.chkShowWhenStreaming = New System.Windows.Forms.CheckBox()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.grpDebugging = New System.Windows.Forms.GroupBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.chkChannel1Installed = New System.Windows.Forms.CheckBox()
        Me.chkChannel2Installed = New System.Windows.Forms.CheckBox()
        Me.chkChannel3Installed = New System.Windows.Forms.CheckBox()
        Me.chkChannel4Installed = New System.Windows.Forms.CheckBox()
        Me.chkChannel5Installed = New System.Windows.Forms.CheckBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtTAR0 = New System.Windows.Forms.TextBox()
        Me.txtTAR1 = New System.Windows.Forms.TextBox()
        Me.txtTAR2 = New System.Windows.Forms.TextBox()
        Me.txtTAR3 = New System.Windows.Forms.TextBox()
        Me.txtTAR4 = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtCAL0 = New System.Windows.Forms.TextBox()
        Me.txtCAL1 = New System.Windows.Forms.TextBox()
        Me.txtCAL2 = New System.Windows.Forms.TextBox()
        Me.txtCAL3 = New System.Windows.Forms.TextBox()
        Me.txtCAL4 = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSF0 = New System.Windows.Forms.TextBox()
        Me.txtSF1 = New System.Windows.Forms.TextBox()
        Me.txtSF2 = New System.Windows.Forms.TextBox()
        Me.txtSF3 = New System.Windows.Forms.TextBox()
        Me.txtSF4 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtCALcal0 = New System.Windows.Forms.TextBox()
        Me.txtCALcal1 = New System.Windows.Forms.TextBox()
        Me.txtCALcal2 = New System.Windows.Forms.TextBox()
        Me.txtCALcal3 = New System.Windows.Forms.TextBox()
        Me.txtCALcal4 = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.numDBT0 = New System.Windows.Forms.NumericUpDown()
        Me.numDBT1 = New System.Windows.Forms.NumericUpDown()
        Me.numDBT2 = New System.Windows.Forms.NumericUpDown()
        Me.numDBT3 = New System.Windows.Forms.NumericUpDown()
        Me.numDBT4 = New System.Windows.Forms.NumericUpDown()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.numUBT0 = New System.Windows.Forms.NumericUpDown()
        Me.numUBT1 = New System.Windows.Forms.NumericUpDown()
        Me.numUBT2 = New System.Windows.Forms.NumericUpDown()
        Me.numUBT3 = New System.Windows.Forms.NumericUpDown()
        Me.numUBT4 = New System.Windows.Forms.NumericUpDown()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.cboCHB0 = New System.Windows.Forms.ComboBox()
        Me.cboCHB1 = New System.Windows.Forms.ComboBox()
        Me.cboCHB2 = New System.Windows.Forms.ComboBox()
        Me.cboCHB3 = New System.Windows.Forms.ComboBox()
        Me.cboCHB4 = New System.Windows.Forms.ComboBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtMODL = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.txtFIRM = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSerialSpeed = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.numCALW = New System.Windows.Forms.NumericUpDown()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.numHIDDebounceWindow = New System.Windows.Forms.NumericUpDown()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.cboTTLIn1 = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.cboTTLIn2 = New System.Windows.Forms.ComboBox()
        Me.cmdGetSettingsFromQUARORIX = New System.Windows.Forms.Button()
        Me.cmdCheck = New System.Windows.Forms.Button()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.chkSTRC = New System.Windows.Forms.CheckBox()
        Me.chkSERC = New System.Windows.Forms.CheckBox()
        Me.chkTTLO = New System.Windows.Forms.CheckBox()
        Me.chkLEDC = New System.Windows.Forms.CheckBox()
        Me.chkHIDC = New System.Windows.Forms.CheckBox()
        Me.chkTIHC = New System.Windows.Forms.CheckBox()
        Me.grpKeyboard = New System.Windows.Forms.GroupBox()
        Me.Button65 = New System.Windows.Forms.Button()
        Me.Button66 = New System.Windows.Forms.Button()
        Me.Button70 = New System.Windows.Forms.Button()
        Me.Button74 = New System.Windows.Forms.Button()
        Me.Button67 = New System.Windows.Forms.Button()
        Me.Button71 = New System.Windows.Forms.Button()
        Me.Button75 = New System.Windows.Forms.Button()
        Me.Button68 = New System.Windows.Forms.Button()
        Me.Button72 = New System.Windows.Forms.Button()
        Me.Button76 = New System.Windows.Forms.Button()
        Me.Button69 = New System.Windows.Forms.Button()
        Me.Button73 = New System.Windows.Forms.Button()
        Me.Button77 = New System.Windows.Forms.Button()
        Me.Button78 = New System.Windows.Forms.Button()
        Me.Button79 = New System.Windows.Forms.Button()
        Me.Button80 = New System.Windows.Forms.Button()
        Me.Button106 = New System.Windows.Forms.Button()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button87 = New System.Windows.Forms.Button()
        Me.Button88 = New System.Windows.Forms.Button()
        Me.Button89 = New System.Windows.Forms.Button()
        Me.Button97 = New System.Windows.Forms.Button()
        Me.Button98 = New System.Windows.Forms.Button()
        Me.Button99 = New System.Windows.Forms.Button()
        Me.Button100 = New System.Windows.Forms.Button()
        Me.Button81 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button104 = New System.Windows.Forms.Button()
        Me.Button90 = New System.Windows.Forms.Button()
        Me.Button91 = New System.Windows.Forms.Button()
        Me.Button92 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button101 = New System.Windows.Forms.Button()
        Me.Button82 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.Button105 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.Button83 = New System.Windows.Forms.Button()
        Me.Button93 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button102 = New System.Windows.Forms.Button()
        Me.Button63 = New System.Windows.Forms.Button()
        Me.Button85 = New System.Windows.Forms.Button()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button86 = New System.Windows.Forms.Button()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.Button62 = New System.Windows.Forms.Button()
        Me.Button84 = New System.Windows.Forms.Button()
        Me.Button94 = New System.Windows.Forms.Button()
        Me.Button95 = New System.Windows.Forms.Button()
        Me.Button96 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button103 = New System.Windows.Forms.Button()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtKeyBoardHID = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.lblKey = New System.Windows.Forms.Label()
        Me.cmdClearHIDPreview = New System.Windows.Forms.Button()
        Me.cmdCopyHIDPreview = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.tooToolStrip.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.grpGrphs.SuspendLayout()
        Me.grpDebugging.SuspendLayout()
        Me.grpKeyboard.SuspendLayout()
        CType(Me.chtButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chtButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chtButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chtButton4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chtButton5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDBT0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDBT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDBT2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDBT3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDBT4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUBT0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUBT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUBT2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUBT3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUBT4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCALW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHIDDebounceWindow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ViewToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1084, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(34, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearAllToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(34, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'ClearAllToolStripMenuItem
        '
        Me.ClearAllToolStripMenuItem.Name = "ClearAllToolStripMenuItem"
        Me.ClearAllToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ClearAllToolStripMenuItem.Text = "&Clear all"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetCOMPortToolStripMenuItem, Me.ToolStripSeparator6, Me.SettingsToolStripMenuItem, Me.ModelToolStripMenuItem, Me.FirmwareToolStripMenuItem, Me.ToolStripSeparator4, Me.CopyAllSettingsToClipboardToolStripMenuItem, Me.ToolStripSeparator5, Me.ThreadPriorityToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'ResetCOMPortToolStripMenuItem
        '
        Me.ResetCOMPortToolStripMenuItem.Name = "ResetCOMPortToolStripMenuItem"
        Me.ResetCOMPortToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ResetCOMPortToolStripMenuItem.Text = "&Reset COM port"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(250, 6)
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.SettingsToolStripMenuItem.Text = "&Settings"
        '
        'ModelToolStripMenuItem
        '
        Me.ModelToolStripMenuItem.Name = "ModelToolStripMenuItem"
        Me.ModelToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ModelToolStripMenuItem.Text = "&Model"
        '
        'FirmwareToolStripMenuItem
        '
        Me.FirmwareToolStripMenuItem.Name = "FirmwareToolStripMenuItem"
        Me.FirmwareToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.FirmwareToolStripMenuItem.Text = "&Firmware"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(250, 6)
        '
        'CopyAllSettingsToClipboardToolStripMenuItem
        '
        Me.CopyAllSettingsToClipboardToolStripMenuItem.Name = "CopyAllSettingsToClipboardToolStripMenuItem"
        Me.CopyAllSettingsToClipboardToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.CopyAllSettingsToClipboardToolStripMenuItem.Text = "&Copy all settings to clipboard"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(250, 6)
        '
        'ThreadPriorityToolStripMenuItem
        '
        Me.ThreadPriorityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HighToolStripMenuItem, Me.RealtimeToolStripMenuItem, Me.NormalToolStripMenuItem, Me.LowToolStripMenuItem})
        Me.ThreadPriorityToolStripMenuItem.Name = "ThreadPriorityToolStripMenuItem"
        Me.ThreadPriorityToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ThreadPriorityToolStripMenuItem.Text = "&Process priority"
        '
        'HighToolStripMenuItem
        '
        Me.HighToolStripMenuItem.CheckOnClick = True
        Me.HighToolStripMenuItem.Name = "HighToolStripMenuItem"
        Me.HighToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.HighToolStripMenuItem.Text = "&High"
        '
        'RealtimeToolStripMenuItem
        '
        Me.RealtimeToolStripMenuItem.CheckOnClick = True
        Me.RealtimeToolStripMenuItem.Name = "RealtimeToolStripMenuItem"
        Me.RealtimeToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.RealtimeToolStripMenuItem.Text = "&Realtime"
        '
        'NormalToolStripMenuItem
        '
        Me.NormalToolStripMenuItem.Checked = True
        Me.NormalToolStripMenuItem.CheckOnClick = True
        Me.NormalToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        Me.NormalToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.NormalToolStripMenuItem.Text = "&Normal"
        '
        'LowToolStripMenuItem
        '
        Me.LowToolStripMenuItem.CheckOnClick = True
        Me.LowToolStripMenuItem.Name = "LowToolStripMenuItem"
        Me.LowToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.LowToolStripMenuItem.Text = "&Low"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GlobalDebugWindowlToolStripMenuItem, Me.ShowDebugWindowToolStripMenuItem, Me.ToolStripSeparator11, Me.ShowAllReceivedRXDataToolStripMenuItem, Me.SerialTerminalWindowToolStripMenuItem, Me.ToolStripSeparator12, Me.IndividualButtonDataToolStripMenuItem, Me.IndividualButtonLogsToolStripMenuItem, Me.IndividualButtonSampleCountsToolStripMenuItem, Me.PressureToolStripMenuItem, Me.KeyboardHIDPreviewToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(34, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'GlobalDebugWindowlToolStripMenuItem
        '
        Me.GlobalDebugWindowlToolStripMenuItem.Name = "GlobalDebugWindowlToolStripMenuItem"
        Me.GlobalDebugWindowlToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.GlobalDebugWindowlToolStripMenuItem.Text = "&Global debug window"
        '
        'ShowDebugWindowToolStripMenuItem
        '
        Me.ShowDebugWindowToolStripMenuItem.Name = "ShowDebugWindowToolStripMenuItem"
        Me.ShowDebugWindowToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ShowDebugWindowToolStripMenuItem.Text = "&Show debug window"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(250, 6)
        '
        'ShowAllReceivedRXDataToolStripMenuItem
        '
        Me.ShowAllReceivedRXDataToolStripMenuItem.Name = "ShowAllReceivedRXDataToolStripMenuItem"
        Me.ShowAllReceivedRXDataToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ShowAllReceivedRXDataToolStripMenuItem.Text = "Show all received &RX data"
        '
        'SerialTerminalWindowToolStripMenuItem
        '
        Me.SerialTerminalWindowToolStripMenuItem.Name = "SerialTerminalWindowToolStripMenuItem"
        Me.SerialTerminalWindowToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.SerialTerminalWindowToolStripMenuItem.Text = "Serial &terminal window"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(250, 6)
        '
        'IndividualButtonDataToolStripMenuItem
        '
        Me.IndividualButtonDataToolStripMenuItem.Name = "IndividualButtonDataToolStripMenuItem"
        Me.IndividualButtonDataToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.IndividualButtonDataToolStripMenuItem.Text = "Individual button &data"
        '
        'IndividualButtonLogsToolStripMenuItem
        '
        Me.IndividualButtonLogsToolStripMenuItem.Name = "IndividualButtonLogsToolStripMenuItem"
        Me.IndividualButtonLogsToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.IndividualButtonLogsToolStripMenuItem.Text = "Individual button &logs"
        '
        'IndividualButtonSampleCountsToolStripMenuItem
        '
        Me.IndividualButtonSampleCountsToolStripMenuItem.Name = "IndividualButtonSampleCountsToolStripMenuItem"
        Me.IndividualButtonSampleCountsToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.IndividualButtonSampleCountsToolStripMenuItem.Text = "Individual button sample &counts"
        '
        'PressureToolStripMenuItem
        '
        Me.PressureToolStripMenuItem.Name = "PressureToolStripMenuItem"
        Me.PressureToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.PressureToolStripMenuItem.Text = "&Pressure graphs"
        '
        'KeyboardHIDPreviewToolStripMenuItem
        '
        Me.KeyboardHIDPreviewToolStripMenuItem.Name = "KeyboardHIDPreviewToolStripMenuItem"
        Me.KeyboardHIDPreviewToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.KeyboardHIDPreviewToolStripMenuItem.Text = "&Keyboard HID preview"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HowDoIUseTheBBTKUSBTTLModuleToolStripMenuItem, Me.AboutHardwareToolStripMenuItem, Me.ToolStripSeparator3, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(34, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'HowDoIUseTheBBTKUSBTTLModuleToolStripMenuItem
        '
        Me.HowDoIUseTheBBTKUSBTTLModuleToolStripMenuItem.Name = "HowDoIUseTheBBTKUSBTTLModuleToolStripMenuItem"
        Me.HowDoIUseTheBBTKUSBTTLModuleToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.HowDoIUseTheBBTKUSBTTLModuleToolStripMenuItem.Text = "&How do I use the JALROTEC QUARORIX?"
        '
        'AboutHardwareToolStripMenuItem
        '
        Me.AboutHardwareToolStripMenuItem.Name = "AboutHardwareToolStripMenuItem"
        Me.AboutHardwareToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.AboutHardwareToolStripMenuItem.Text = "About &hardware"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(250, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'tooToolStrip
        '
        Me.tooToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSettings, Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripButtonStop, Me.ToolStripButtonRunner, Me.ToolStripSeparator2, Me.ToolStripButtonChooseRecordFile, Me.ToolStripButtonRecordFile, Me.ToolStripButtonStopFile, Me.ToolStripButtonLoadFileAndDisplay, Me.ToolStripSeparator7, Me.ToolStripButtonTimeLock, Me.ToolStripSeparator8, Me.ToolStripButtonDebug, Me.ToolStripSeparator10, Me.ToolStripComboRaw})
        Me.tooToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.tooToolStrip.Name = "tooToolStrip"
        Me.tooToolStrip.Size = New System.Drawing.Size(1084, 25)
        Me.tooToolStrip.TabIndex = 1
        Me.tooToolStrip.Text = "ToolStrip1"
        '
        'ToolStripButtonSettings
        '
        Me.ToolStripButtonSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonSettings.Name = "ToolStripButtonSettings"
        Me.ToolStripButtonSettings.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripButtonSettings.Text = "Settings"
        Me.ToolStripButtonSettings.ToolTipText = "View and change the settings of the JALROTEC QUARORIX"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButton1.Text = "Force mode"
        Me.ToolStripButton1.ToolTipText = "Start force mode (RUNE)"
        '
        'ToolStripButtonStop
        '
        Me.ToolStripButtonStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonStop.Name = "ToolStripButtonStop"
        Me.ToolStripButtonStop.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripButtonStop.Text = "Stop"
        Me.ToolStripButtonStop.ToolTipText = "Stop streaming and go back to command mode"
        '
        'ToolStripButtonRunner
        '
        Me.ToolStripButtonRunner.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonRunner.Name = "ToolStripButtonRunner"
        Me.ToolStripButtonRunner.Size = New System.Drawing.Size(44, 22)
        Me.ToolStripButtonRunner.Text = "Runner"
        Me.ToolStripButtonRunner.ToolTipText = "Runner mode: record as QUARORIX_runner.txt says"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonChooseRecordFile
        '
        Me.ToolStripButtonChooseRecordFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonChooseRecordFile.Name = "ToolStripButtonChooseRecordFile"
        Me.ToolStripButtonChooseRecordFile.Size = New System.Drawing.Size(116, 22)
        Me.ToolStripButtonChooseRecordFile.Text = "Choose record file"
        Me.ToolStripButtonChooseRecordFile.ToolTipText = "Choose Pressure Sensitive Log File For Recording"
        '
        'ToolStripButtonRecordFile
        '
        Me.ToolStripButtonRecordFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonRecordFile.Name = "ToolStripButtonRecordFile"
        Me.ToolStripButtonRecordFile.Size = New System.Drawing.Size(44, 22)
        Me.ToolStripButtonRecordFile.Text = "Record"
        Me.ToolStripButtonRecordFile.ToolTipText = "Start Recording Pressure Sensitive Log File"
        '
        'ToolStripButtonStopFile
        '
        Me.ToolStripButtonStopFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonStopFile.Name = "ToolStripButtonStopFile"
        Me.ToolStripButtonStopFile.Size = New System.Drawing.Size(62, 22)
        Me.ToolStripButtonStopFile.Text = "Stop file"
        Me.ToolStripButtonStopFile.ToolTipText = "Stop Recording Pressure Sensitive Log File"
        '
        'ToolStripButtonLoadFileAndDisplay
        '
        Me.ToolStripButtonLoadFileAndDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonLoadFileAndDisplay.Name = "ToolStripButtonLoadFileAndDisplay"
        Me.ToolStripButtonLoadFileAndDisplay.Size = New System.Drawing.Size(134, 22)
        Me.ToolStripButtonLoadFileAndDisplay.Text = "Load file and display"
        Me.ToolStripButtonLoadFileAndDisplay.ToolTipText = "Load Pressure Sensitive Log File For Playing Back"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonTimeLock
        '
        Me.ToolStripButtonTimeLock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonTimeLock.Name = "ToolStripButtonTimeLock"
        Me.ToolStripButtonTimeLock.Size = New System.Drawing.Size(62, 22)
        Me.ToolStripButtonTimeLock.Text = "Time lock"
        Me.ToolStripButtonTimeLock.ToolTipText = "Timelock Experiment Data to QUARORIX Log File"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonDebug
        '
        Me.ToolStripButtonDebug.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButtonDebug.Name = "ToolStripButtonDebug"
        Me.ToolStripButtonDebug.Size = New System.Drawing.Size(38, 22)
        Me.ToolStripButtonDebug.Text = "Debug"
        Me.ToolStripButtonDebug.ToolTipText = "Global debug window"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripComboRaw
        '
        Me.ToolStripComboRaw.Name = "ToolStripComboRaw"
        Me.ToolStripComboRaw.Size = New System.Drawing.Size(140, 25)
        Me.ToolStripComboRaw.ToolTipText = "Playback format"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 878)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1084, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatusBar
        '
        Me.lblStatusBar.Name = "lblStatusBar"
        Me.lblStatusBar.Size = New System.Drawing.Size(39, 17)
        Me.lblStatusBar.Text = "Ready"
        '
        'tmrSerialMonitor
        '
        Me.tmrSerialMonitor.Interval = 100
        '
        'tmrOpenCOMPort
        '
        Me.tmrOpenCOMPort.Interval = 100
        '
        'tmrButtonStreaming
        '
        Me.tmrButtonStreaming.Interval = 100
        '
        'tmrGetSettings
        '
        Me.tmrGetSettings.Interval = 250
        '
        'tmrRunner
        '
        Me.tmrRunner.Interval = 1000
        '
        'comPort
        '
        Me.comPort.BaudRate = 230400
        Me.comPort.DtrEnable = True
        Me.comPort.RtsEnable = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.cboCOMPort)
        Me.GroupBox5.Controls.Add(Me.lblSerialSpeed)
        Me.GroupBox5.Controls.Add(Me.cboCOMSpeed)
        Me.GroupBox5.Controls.Add(Me.lblLatencyTimer)
        Me.GroupBox5.Controls.Add(Me.cboPollingRate)
        Me.GroupBox5.Controls.Add(Me.cmdCheckSettings)
        Me.GroupBox5.Controls.Add(Me.cmdDisconnect)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 52)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(206, 136)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Connection"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "COM port:"
        '
        'cboCOMPort
        '
        Me.cboCOMPort.FormattingEnabled = True
        Me.cboCOMPort.Location = New System.Drawing.Point(110, 20)
        Me.cboCOMPort.Name = "cboCOMPort"
        Me.cboCOMPort.Size = New System.Drawing.Size(88, 21)
        Me.cboCOMPort.TabIndex = 1
        '
        'lblSerialSpeed
        '
        Me.lblSerialSpeed.AutoSize = True
        Me.lblSerialSpeed.Location = New System.Drawing.Point(8, 50)
        Me.lblSerialSpeed.Name = "lblSerialSpeed"
        Me.lblSerialSpeed.Size = New System.Drawing.Size(82, 13)
        Me.lblSerialSpeed.TabIndex = 2
        Me.lblSerialSpeed.Text = "Serial speed:"
        '
        'cboCOMSpeed
        '
        Me.cboCOMSpeed.FormattingEnabled = True
        Me.cboCOMSpeed.Location = New System.Drawing.Point(110, 47)
        Me.cboCOMSpeed.Name = "cboCOMSpeed"
        Me.cboCOMSpeed.Size = New System.Drawing.Size(88, 21)
        Me.cboCOMSpeed.TabIndex = 3
        '
        'lblLatencyTimer
        '
        Me.lblLatencyTimer.AutoSize = True
        Me.lblLatencyTimer.Location = New System.Drawing.Point(8, 77)
        Me.lblLatencyTimer.Name = "lblLatencyTimer"
        Me.lblLatencyTimer.Size = New System.Drawing.Size(118, 13)
        Me.lblLatencyTimer.TabIndex = 4
        Me.lblLatencyTimer.Text = "Latency timer (ms):"
        '
        'cboPollingRate
        '
        Me.cboPollingRate.FormattingEnabled = True
        Me.cboPollingRate.Location = New System.Drawing.Point(110, 74)
        Me.cboPollingRate.Name = "cboPollingRate"
        Me.cboPollingRate.Size = New System.Drawing.Size(88, 21)
        Me.cboPollingRate.TabIndex = 5
        '
        'cmdCheckSettings
        '
        Me.cmdCheckSettings.Location = New System.Drawing.Point(8, 102)
        Me.cmdCheckSettings.Name = "cmdCheckSettings"
        Me.cmdCheckSettings.Size = New System.Drawing.Size(92, 26)
        Me.cmdCheckSettings.TabIndex = 6
        Me.cmdCheckSettings.Text = "&Connect"
        Me.cmdCheckSettings.UseVisualStyleBackColor = True
        '
        'cmdDisconnect
        '
        Me.cmdDisconnect.Location = New System.Drawing.Point(106, 102)
        Me.cmdDisconnect.Name = "cmdDisconnect"
        Me.cmdDisconnect.Size = New System.Drawing.Size(92, 26)
        Me.cmdDisconnect.TabIndex = 7
        Me.cmdDisconnect.Text = "Disconnect"
        Me.cmdDisconnect.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ledConnected)
        Me.GroupBox1.Controls.Add(Me.Label85)
        Me.GroupBox1.Controls.Add(Me.ledNotConnected)
        Me.GroupBox1.Controls.Add(Me.Label86)
        Me.GroupBox1.Controls.Add(Me.Label87)
        Me.GroupBox1.Controls.Add(Me.lblCOMPort)
        Me.GroupBox1.Controls.Add(Me.Label88)
        Me.GroupBox1.Controls.Add(Me.lblSpeed)
        Me.GroupBox1.Location = New System.Drawing.Point(218, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 136)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Status"
        '
        'ledConnected
        '
        Me.ledConnected.Location = New System.Drawing.Point(10, 20)
        Me.ledConnected.Name = "ledConnected"
        Me.ledConnected.OnColor = System.Drawing.Color.Lime
        Me.ledConnected.Size = New System.Drawing.Size(22, 22)
        Me.ledConnected.TabIndex = 0
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(38, 24)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(58, 13)
        Me.Label85.TabIndex = 1
        Me.Label85.Text = "Connected"
        '
        'ledNotConnected
        '
        Me.ledNotConnected.Location = New System.Drawing.Point(10, 46)
        Me.ledNotConnected.Name = "ledNotConnected"
        Me.ledNotConnected.OnColor = System.Drawing.Color.Red
        Me.ledNotConnected.Size = New System.Drawing.Size(22, 22)
        Me.ledNotConnected.TabIndex = 2
        Me.ledNotConnected.Value = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(38, 50)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(82, 13)
        Me.Label86.TabIndex = 3
        Me.Label86.Text = "Not connected"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(10, 80)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(34, 13)
        Me.Label87.TabIndex = 4
        Me.Label87.Text = "Port:"
        '
        'lblCOMPort
        '
        Me.lblCOMPort.AutoSize = True
        Me.lblCOMPort.Location = New System.Drawing.Point(54, 80)
        Me.lblCOMPort.Name = "lblCOMPort"
        Me.lblCOMPort.Size = New System.Drawing.Size(28, 13)
        Me.lblCOMPort.TabIndex = 5
        Me.lblCOMPort.Text = "COMX"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(10, 104)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(40, 13)
        Me.Label88.TabIndex = 6
        Me.Label88.Text = "Speed:"
        '
        'lblSpeed
        '
        Me.lblSpeed.AutoSize = True
        Me.lblSpeed.Location = New System.Drawing.Point(54, 104)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(40, 13)
        Me.lblSpeed.TabIndex = 7
        Me.lblSpeed.Text = "230400"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label89)
        Me.GroupBox7.Controls.Add(Me.ledMode)
        Me.GroupBox7.Controls.Add(Me.txtMode)
        Me.GroupBox7.Controls.Add(Me.Label115)
        Me.GroupBox7.Controls.Add(Me.ledStreamActive)
        Me.GroupBox7.Controls.Add(Me.Label90)
        Me.GroupBox7.Controls.Add(Me.ledStreamInactive)
        Me.GroupBox7.Controls.Add(Me.Label91)
        Me.GroupBox7.Controls.Add(Me.Label92)
        Me.GroupBox7.Controls.Add(Me.ledTTLin1)
        Me.GroupBox7.Controls.Add(Me.Label113)
        Me.GroupBox7.Controls.Add(Me.ledTTLin2)
        Me.GroupBox7.Controls.Add(Me.Label114)
        Me.GroupBox7.Location = New System.Drawing.Point(354, 52)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(162, 136)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Indicators"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(8, 22)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(34, 13)
        Me.Label89.TabIndex = 0
        Me.Label89.Text = "Mode:"
        '
        'ledMode
        '
        Me.ledMode.Location = New System.Drawing.Point(50, 18)
        Me.ledMode.Name = "ledMode"
        Me.ledMode.OnColor = System.Drawing.Color.White
        Me.ledMode.Size = New System.Drawing.Size(22, 22)
        Me.ledMode.TabIndex = 1
        Me.ledMode.Value = True
        '
        'txtMode
        '
        Me.txtMode.Location = New System.Drawing.Point(76, 22)
        Me.txtMode.Name = "txtMode"
        Me.txtMode.Size = New System.Drawing.Size(82, 13)
        Me.txtMode.TabIndex = 2
        Me.txtMode.Text = "Unknown"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(8, 48)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(46, 13)
        Me.Label115.TabIndex = 3
        Me.Label115.Text = "Stream:"
        '
        'ledStreamActive
        '
        Me.ledStreamActive.Location = New System.Drawing.Point(50, 44)
        Me.ledStreamActive.Name = "ledStreamActive"
        Me.ledStreamActive.OnColor = System.Drawing.Color.Lime
        Me.ledStreamActive.Size = New System.Drawing.Size(22, 22)
        Me.ledStreamActive.TabIndex = 4
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(76, 48)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(40, 13)
        Me.Label90.TabIndex = 5
        Me.Label90.Text = "Active"
        '
        'ledStreamInactive
        '
        Me.ledStreamInactive.Location = New System.Drawing.Point(50, 70)
        Me.ledStreamInactive.Name = "ledStreamInactive"
        Me.ledStreamInactive.OnColor = System.Drawing.Color.Red
        Me.ledStreamInactive.Size = New System.Drawing.Size(22, 22)
        Me.ledStreamInactive.TabIndex = 6
        Me.ledStreamInactive.Value = True
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(76, 74)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(52, 13)
        Me.Label91.TabIndex = 7
        Me.Label91.Text = "Inactive"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(8, 102)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(46, 13)
        Me.Label92.TabIndex = 8
        Me.Label92.Text = "TTL in:"
        '
        'ledTTLin1
        '
        Me.ledTTLin1.Location = New System.Drawing.Point(50, 98)
        Me.ledTTLin1.Name = "ledTTLin1"
        Me.ledTTLin1.OnColor = System.Drawing.Color.Yellow
        Me.ledTTLin1.Size = New System.Drawing.Size(22, 22)
        Me.ledTTLin1.TabIndex = 9
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(76, 102)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(10, 13)
        Me.Label113.TabIndex = 10
        Me.Label113.Text = "1"
        '
        'ledTTLin2
        '
        Me.ledTTLin2.Location = New System.Drawing.Point(96, 98)
        Me.ledTTLin2.Name = "ledTTLin2"
        Me.ledTTLin2.OnColor = System.Drawing.Color.Yellow
        Me.ledTTLin2.Size = New System.Drawing.Size(22, 22)
        Me.ledTTLin2.TabIndex = 11
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(122, 102)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(10, 13)
        Me.Label114.TabIndex = 12
        Me.Label114.Text = "2"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label80)
        Me.GroupBox6.Controls.Add(Me.txtSend2)
        Me.GroupBox6.Controls.Add(Me.cmdCopyTX)
        Me.GroupBox6.Controls.Add(Me.cmdClearTX)
        Me.GroupBox6.Controls.Add(Me.chkViewAllRXData)
        Me.GroupBox6.Controls.Add(Me.Label82)
        Me.GroupBox6.Controls.Add(Me.rtbSerialReceived)
        Me.GroupBox6.Controls.Add(Me.Label78)
        Me.GroupBox6.Controls.Add(Me.rtbReceived)
        Me.GroupBox6.Controls.Add(Me.rtbReceive)
        Me.GroupBox6.Controls.Add(Me.cmdCopySerialReceived)
        Me.GroupBox6.Controls.Add(Me.cmdClearReceive)
        Me.GroupBox6.Location = New System.Drawing.Point(522, 52)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(480, 136)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Serial terminal"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(8, 22)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(34, 13)
        Me.Label80.TabIndex = 0
        Me.Label80.Text = "Send:"
        '
        'txtSend2
        '
        Me.txtSend2.Location = New System.Drawing.Point(44, 19)
        Me.txtSend2.Name = "txtSend2"
        Me.txtSend2.Size = New System.Drawing.Size(170, 20)
        Me.txtSend2.TabIndex = 1
        '
        'cmdCopyTX
        '
        Me.cmdCopyTX.Location = New System.Drawing.Point(220, 17)
        Me.cmdCopyTX.Name = "cmdCopyTX"
        Me.cmdCopyTX.Size = New System.Drawing.Size(64, 24)
        Me.cmdCopyTX.TabIndex = 2
        Me.cmdCopyTX.Text = "Copy TX"
        Me.cmdCopyTX.UseVisualStyleBackColor = True
        '
        'cmdClearTX
        '
        Me.cmdClearTX.Location = New System.Drawing.Point(288, 17)
        Me.cmdClearTX.Name = "cmdClearTX"
        Me.cmdClearTX.Size = New System.Drawing.Size(64, 24)
        Me.cmdClearTX.TabIndex = 3
        Me.cmdClearTX.Text = "Clear TX"
        Me.cmdClearTX.UseVisualStyleBackColor = True
        '
        'chkViewAllRXData
        '
        Me.chkViewAllRXData.AutoSize = True
        Me.chkViewAllRXData.Location = New System.Drawing.Point(358, 21)
        Me.chkViewAllRXData.Name = "chkViewAllRXData"
        Me.chkViewAllRXData.Size = New System.Drawing.Size(118, 17)
        Me.chkViewAllRXData.TabIndex = 4
        Me.chkViewAllRXData.Text = "View all RX data"
        Me.chkViewAllRXData.UseVisualStyleBackColor = True
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(8, 46)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(52, 13)
        Me.Label82.TabIndex = 5
        Me.Label82.Text = "RX data:"
        '
        'rtbSerialReceived
        '
        Me.rtbSerialReceived.Location = New System.Drawing.Point(8, 62)
        Me.rtbSerialReceived.Name = "rtbSerialReceived"
        Me.rtbSerialReceived.Size = New System.Drawing.Size(180, 66)
        Me.rtbSerialReceived.TabIndex = 6
        Me.rtbSerialReceived.Text = ""
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(194, 46)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(58, 13)
        Me.Label78.TabIndex = 7
        Me.Label78.Text = "Received:"
        '
        'rtbReceived
        '
        Me.rtbReceived.Location = New System.Drawing.Point(194, 62)
        Me.rtbReceived.Multiline = True
        Me.rtbReceived.Name = "rtbReceived"
        Me.rtbReceived.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.rtbReceived.Size = New System.Drawing.Size(120, 66)
        Me.rtbReceived.TabIndex = 8
        '
        'rtbReceive
        '
        Me.rtbReceive.Location = New System.Drawing.Point(320, 62)
        Me.rtbReceive.Name = "rtbReceive"
        Me.rtbReceive.Size = New System.Drawing.Size(80, 66)
        Me.rtbReceive.TabIndex = 9
        Me.rtbReceive.Text = ""
        '
        'cmdCopySerialReceived
        '
        Me.cmdCopySerialReceived.Location = New System.Drawing.Point(406, 62)
        Me.cmdCopySerialReceived.Name = "cmdCopySerialReceived"
        Me.cmdCopySerialReceived.Size = New System.Drawing.Size(66, 24)
        Me.cmdCopySerialReceived.TabIndex = 10
        Me.cmdCopySerialReceived.Text = "Copy RX"
        Me.cmdCopySerialReceived.UseVisualStyleBackColor = True
        '
        'cmdClearReceive
        '
        Me.cmdClearReceive.Location = New System.Drawing.Point(406, 90)
        Me.cmdClearReceive.Name = "cmdClearReceive"
        Me.cmdClearReceive.Size = New System.Drawing.Size(66, 24)
        Me.cmdClearReceive.TabIndex = 11
        Me.cmdClearReceive.Text = "Clear RX"
        Me.cmdClearReceive.UseVisualStyleBackColor = True
        '
        'cmdDebug
        '
        Me.cmdDebug.Location = New System.Drawing.Point(1008, 58)
        Me.cmdDebug.Name = "cmdDebug"
        Me.cmdDebug.Size = New System.Drawing.Size(70, 26)
        Me.cmdDebug.TabIndex = 7
        Me.cmdDebug.Text = "Debug"
        Me.cmdDebug.UseVisualStyleBackColor = True
        '
        'grpGrphs
        '
        Me.grpGrphs.Controls.Add(Me.Label67)
        Me.grpGrphs.Controls.Add(Me.Label68)
        Me.grpGrphs.Controls.Add(Me.Label69)
        Me.grpGrphs.Controls.Add(Me.Label56)
        Me.grpGrphs.Controls.Add(Me.txtD1)
        Me.grpGrphs.Controls.Add(Me.txtM1)
        Me.grpGrphs.Controls.Add(Me.txtU1)
        Me.grpGrphs.Controls.Add(Me.swiButton1)
        Me.grpGrphs.Controls.Add(Me.Label11)
        Me.grpGrphs.Controls.Add(Me.lblButton1DataPoints)
        Me.grpGrphs.Controls.Add(Me.cmdButton1Copy)
        Me.grpGrphs.Controls.Add(Me.txtButton1Data)
        Me.grpGrphs.Controls.Add(Me.chtButton1)
        Me.grpGrphs.Controls.Add(Me.Label57)
        Me.grpGrphs.Controls.Add(Me.txtD2)
        Me.grpGrphs.Controls.Add(Me.txtM2)
        Me.grpGrphs.Controls.Add(Me.txtU2)
        Me.grpGrphs.Controls.Add(Me.swiButton2)
        Me.grpGrphs.Controls.Add(Me.Label75)
        Me.grpGrphs.Controls.Add(Me.lblButton2DataPoints)
        Me.grpGrphs.Controls.Add(Me.cmdButton2Copy)
        Me.grpGrphs.Controls.Add(Me.txtButton2Data)
        Me.grpGrphs.Controls.Add(Me.chtButton2)
        Me.grpGrphs.Controls.Add(Me.Label58)
        Me.grpGrphs.Controls.Add(Me.txtD3)
        Me.grpGrphs.Controls.Add(Me.txtM3)
        Me.grpGrphs.Controls.Add(Me.txtU3)
        Me.grpGrphs.Controls.Add(Me.swiButton3)
        Me.grpGrphs.Controls.Add(Me.Label77)
        Me.grpGrphs.Controls.Add(Me.lblButton3DataPoints)
        Me.grpGrphs.Controls.Add(Me.cmdButton3Copy)
        Me.grpGrphs.Controls.Add(Me.txtButton3Data)
        Me.grpGrphs.Controls.Add(Me.chtButton3)
        Me.grpGrphs.Controls.Add(Me.Label59)
        Me.grpGrphs.Controls.Add(Me.txtD4)
        Me.grpGrphs.Controls.Add(Me.txtM4)
        Me.grpGrphs.Controls.Add(Me.txtU4)
        Me.grpGrphs.Controls.Add(Me.swiButton4)
        Me.grpGrphs.Controls.Add(Me.Label79)
        Me.grpGrphs.Controls.Add(Me.lblButton4DataPoints)
        Me.grpGrphs.Controls.Add(Me.cmdButton4Copy)
        Me.grpGrphs.Controls.Add(Me.txtButton4Data)
        Me.grpGrphs.Controls.Add(Me.chtButton4)
        Me.grpGrphs.Controls.Add(Me.Label60)
        Me.grpGrphs.Controls.Add(Me.txtD5)
        Me.grpGrphs.Controls.Add(Me.txtM5)
        Me.grpGrphs.Controls.Add(Me.txtU5)
        Me.grpGrphs.Controls.Add(Me.swiButton5)
        Me.grpGrphs.Controls.Add(Me.Label81)
        Me.grpGrphs.Controls.Add(Me.lblButton5DataPoints)
        Me.grpGrphs.Controls.Add(Me.cmdButton5Copy)
        Me.grpGrphs.Controls.Add(Me.txtButton5Data)
        Me.grpGrphs.Controls.Add(Me.chtButton5)
        Me.grpGrphs.Controls.Add(Me.Label73)
        Me.grpGrphs.Controls.Add(Me.txtStreamCutoff)
        Me.grpGrphs.Controls.Add(Me.cmdStreamCutoff)
        Me.grpGrphs.Controls.Add(Me.chkShowWhenStreaming)
        Me.grpGrphs.Controls.Add(Me.cmdClear)
        Me.grpGrphs.Location = New System.Drawing.Point(6, 192)
        Me.grpGrphs.Name = "grpGrphs"
        Me.grpGrphs.Size = New System.Drawing.Size(1072, 292)
        Me.grpGrphs.TabIndex = 8
        Me.grpGrphs.TabStop = False
        Me.grpGrphs.Text = "Buttons"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(8, 37)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(28, 13)
        Me.Label67.TabIndex = 0
        Me.Label67.Text = "Down"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(8, 61)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(22, 13)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "Max"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(8, 85)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(16, 13)
        Me.Label69.TabIndex = 2
        Me.Label69.Text = "Up"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(44, 16)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(52, 13)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "BUTTON 1"
        '
        'txtD1
        '
        Me.txtD1.Location = New System.Drawing.Point(44, 34)
        Me.txtD1.Name = "txtD1"
        Me.txtD1.Size = New System.Drawing.Size(50, 20)
        Me.txtD1.TabIndex = 4
        '
        'txtM1
        '
        Me.txtM1.Location = New System.Drawing.Point(44, 58)
        Me.txtM1.Name = "txtM1"
        Me.txtM1.Size = New System.Drawing.Size(50, 20)
        Me.txtM1.TabIndex = 5
        '
        'txtU1
        '
        Me.txtU1.Location = New System.Drawing.Point(44, 82)
        Me.txtU1.Name = "txtU1"
        Me.txtU1.Size = New System.Drawing.Size(50, 20)
        Me.txtU1.TabIndex = 6
        '
        'swiButton1
        '
        Me.swiButton1.InteractionMode = NationalInstruments.UI.BooleanInteractionMode.SwitchUntilReleased
        Me.swiButton1.Location = New System.Drawing.Point(100, 34)
        Me.swiButton1.Name = "swiButton1"
        Me.swiButton1.OnColor = System.Drawing.Color.Lime
        Me.swiButton1.Size = New System.Drawing.Size(48, 68)
        Me.swiButton1.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton1.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(154, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Samples:"
        '
        'lblButton1DataPoints
        '
        Me.lblButton1DataPoints.AutoSize = True
        Me.lblButton1DataPoints.Location = New System.Drawing.Point(204, 37)
        Me.lblButton1DataPoints.Name = "lblButton1DataPoints"
        Me.lblButton1DataPoints.Size = New System.Drawing.Size(22, 13)
        Me.lblButton1DataPoints.TabIndex = 9
        Me.lblButton1DataPoints.Text = "n/a"
        '
        'cmdButton1Copy
        '
        Me.cmdButton1Copy.Location = New System.Drawing.Point(154, 58)
        Me.cmdButton1Copy.Name = "cmdButton1Copy"
        Me.cmdButton1Copy.Size = New System.Drawing.Size(86, 24)
        Me.cmdButton1Copy.TabIndex = 10
        Me.cmdButton1Copy.Text = "Copy log"
        Me.cmdButton1Copy.UseVisualStyleBackColor = True
        '
        'txtButton1Data
        '
        Me.txtButton1Data.Location = New System.Drawing.Point(44, 106)
        Me.txtButton1Data.Multiline = True
        Me.txtButton1Data.Name = "txtButton1Data"
        Me.txtButton1Data.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtButton1Data.Size = New System.Drawing.Size(196, 48)
        Me.txtButton1Data.TabIndex = 11
        '
        'chtButton1
        '
        ChartArea1.Name = "ChartArea1"
        Me.chtButton1.ChartAreas.Add(ChartArea1)
        Me.chtButton1.Location = New System.Drawing.Point(44, 158)
        Me.chtButton1.Name = "chtButton1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Name = "Series1"
        Me.chtButton1.Series.Add(Series1)
        Me.chtButton1.Size = New System.Drawing.Size(196, 100)
        Me.chtButton1.TabIndex = 12
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(248, 16)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(52, 13)
        Me.Label57.TabIndex = 13
        Me.Label57.Text = "BUTTON 2"
        '
        'txtD2
        '
        Me.txtD2.Location = New System.Drawing.Point(248, 34)
        Me.txtD2.Name = "txtD2"
        Me.txtD2.Size = New System.Drawing.Size(50, 20)
        Me.txtD2.TabIndex = 14
        '
        'txtM2
        '
        Me.txtM2.Location = New System.Drawing.Point(248, 58)
        Me.txtM2.Name = "txtM2"
        Me.txtM2.Size = New System.Drawing.Size(50, 20)
        Me.txtM2.TabIndex = 15
        '
        'txtU2
        '
        Me.txtU2.Location = New System.Drawing.Point(248, 82)
        Me.txtU2.Name = "txtU2"
        Me.txtU2.Size = New System.Drawing.Size(50, 20)
        Me.txtU2.TabIndex = 16
        '
        'swiButton2
        '
        Me.swiButton2.InteractionMode = NationalInstruments.UI.BooleanInteractionMode.SwitchUntilReleased
        Me.swiButton2.Location = New System.Drawing.Point(304, 34)
        Me.swiButton2.Name = "swiButton2"
        Me.swiButton2.OnColor = System.Drawing.Color.Lime
        Me.swiButton2.Size = New System.Drawing.Size(48, 68)
        Me.swiButton2.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton2.TabIndex = 17
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(358, 37)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(52, 13)
        Me.Label75.TabIndex = 18
        Me.Label75.Text = "Samples:"
        '
        'lblButton2DataPoints
        '
        Me.lblButton2DataPoints.AutoSize = True
        Me.lblButton2DataPoints.Location = New System.Drawing.Point(408, 37)
        Me.lblButton2DataPoints.Name = "lblButton2DataPoints"
        Me.lblButton2DataPoints.Size = New System.Drawing.Size(22, 13)
        Me.lblButton2DataPoints.TabIndex = 19
        Me.lblButton2DataPoints.Text = "n/a"
        '
        'cmdButton2Copy
        '
        Me.cmdButton2Copy.Location = New System.Drawing.Point(358, 58)
        Me.cmdButton2Copy.Name = "cmdButton2Copy"
        Me.cmdButton2Copy.Size = New System.Drawing.Size(86, 24)
        Me.cmdButton2Copy.TabIndex = 20
        Me.cmdButton2Copy.Text = "Copy log"
        Me.cmdButton2Copy.UseVisualStyleBackColor = True
        '
        'txtButton2Data
        '
        Me.txtButton2Data.Location = New System.Drawing.Point(248, 106)
        Me.txtButton2Data.Multiline = True
        Me.txtButton2Data.Name = "txtButton2Data"
        Me.txtButton2Data.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtButton2Data.Size = New System.Drawing.Size(196, 48)
        Me.txtButton2Data.TabIndex = 21
        '
        'chtButton2
        '
        ChartArea2.Name = "ChartArea1"
        Me.chtButton2.ChartAreas.Add(ChartArea2)
        Me.chtButton2.Location = New System.Drawing.Point(248, 158)
        Me.chtButton2.Name = "chtButton2"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Name = "Series1"
        Me.chtButton2.Series.Add(Series2)
        Me.chtButton2.Size = New System.Drawing.Size(196, 100)
        Me.chtButton2.TabIndex = 22
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(452, 16)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(52, 13)
        Me.Label58.TabIndex = 23
        Me.Label58.Text = "BUTTON 3"
        '
        'txtD3
        '
        Me.txtD3.Location = New System.Drawing.Point(452, 34)
        Me.txtD3.Name = "txtD3"
        Me.txtD3.Size = New System.Drawing.Size(50, 20)
        Me.txtD3.TabIndex = 24
        '
        'txtM3
        '
        Me.txtM3.Location = New System.Drawing.Point(452, 58)
        Me.txtM3.Name = "txtM3"
        Me.txtM3.Size = New System.Drawing.Size(50, 20)
        Me.txtM3.TabIndex = 25
        '
        'txtU3
        '
        Me.txtU3.Location = New System.Drawing.Point(452, 82)
        Me.txtU3.Name = "txtU3"
        Me.txtU3.Size = New System.Drawing.Size(50, 20)
        Me.txtU3.TabIndex = 26
        '
        'swiButton3
        '
        Me.swiButton3.InteractionMode = NationalInstruments.UI.BooleanInteractionMode.SwitchUntilReleased
        Me.swiButton3.Location = New System.Drawing.Point(508, 34)
        Me.swiButton3.Name = "swiButton3"
        Me.swiButton3.OnColor = System.Drawing.Color.Lime
        Me.swiButton3.Size = New System.Drawing.Size(48, 68)
        Me.swiButton3.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton3.TabIndex = 27
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(562, 37)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(52, 13)
        Me.Label77.TabIndex = 28
        Me.Label77.Text = "Samples:"
        '
        'lblButton3DataPoints
        '
        Me.lblButton3DataPoints.AutoSize = True
        Me.lblButton3DataPoints.Location = New System.Drawing.Point(612, 37)
        Me.lblButton3DataPoints.Name = "lblButton3DataPoints"
        Me.lblButton3DataPoints.Size = New System.Drawing.Size(22, 13)
        Me.lblButton3DataPoints.TabIndex = 29
        Me.lblButton3DataPoints.Text = "n/a"
        '
        'cmdButton3Copy
        '
        Me.cmdButton3Copy.Location = New System.Drawing.Point(562, 58)
        Me.cmdButton3Copy.Name = "cmdButton3Copy"
        Me.cmdButton3Copy.Size = New System.Drawing.Size(86, 24)
        Me.cmdButton3Copy.TabIndex = 30
        Me.cmdButton3Copy.Text = "Copy log"
        Me.cmdButton3Copy.UseVisualStyleBackColor = True
        '
        'txtButton3Data
        '
        Me.txtButton3Data.Location = New System.Drawing.Point(452, 106)
        Me.txtButton3Data.Multiline = True
        Me.txtButton3Data.Name = "txtButton3Data"
        Me.txtButton3Data.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtButton3Data.Size = New System.Drawing.Size(196, 48)
        Me.txtButton3Data.TabIndex = 31
        '
        'chtButton3
        '
        ChartArea3.Name = "ChartArea1"
        Me.chtButton3.ChartAreas.Add(ChartArea3)
        Me.chtButton3.Location = New System.Drawing.Point(452, 158)
        Me.chtButton3.Name = "chtButton3"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Name = "Series1"
        Me.chtButton3.Series.Add(Series3)
        Me.chtButton3.Size = New System.Drawing.Size(196, 100)
        Me.chtButton3.TabIndex = 32
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(656, 16)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(52, 13)
        Me.Label59.TabIndex = 33
        Me.Label59.Text = "BUTTON 4"
        '
        'txtD4
        '
        Me.txtD4.Location = New System.Drawing.Point(656, 34)
        Me.txtD4.Name = "txtD4"
        Me.txtD4.Size = New System.Drawing.Size(50, 20)
        Me.txtD4.TabIndex = 34
        '
        'txtM4
        '
        Me.txtM4.Location = New System.Drawing.Point(656, 58)
        Me.txtM4.Name = "txtM4"
        Me.txtM4.Size = New System.Drawing.Size(50, 20)
        Me.txtM4.TabIndex = 35
        '
        'txtU4
        '
        Me.txtU4.Location = New System.Drawing.Point(656, 82)
        Me.txtU4.Name = "txtU4"
        Me.txtU4.Size = New System.Drawing.Size(50, 20)
        Me.txtU4.TabIndex = 36
        '
        'swiButton4
        '
        Me.swiButton4.InteractionMode = NationalInstruments.UI.BooleanInteractionMode.SwitchUntilReleased
        Me.swiButton4.Location = New System.Drawing.Point(712, 34)
        Me.swiButton4.Name = "swiButton4"
        Me.swiButton4.OnColor = System.Drawing.Color.Lime
        Me.swiButton4.Size = New System.Drawing.Size(48, 68)
        Me.swiButton4.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton4.TabIndex = 37
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(766, 37)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(52, 13)
        Me.Label79.TabIndex = 38
        Me.Label79.Text = "Samples:"
        '
        'lblButton4DataPoints
        '
        Me.lblButton4DataPoints.AutoSize = True
        Me.lblButton4DataPoints.Location = New System.Drawing.Point(816, 37)
        Me.lblButton4DataPoints.Name = "lblButton4DataPoints"
        Me.lblButton4DataPoints.Size = New System.Drawing.Size(22, 13)
        Me.lblButton4DataPoints.TabIndex = 39
        Me.lblButton4DataPoints.Text = "n/a"
        '
        'cmdButton4Copy
        '
        Me.cmdButton4Copy.Location = New System.Drawing.Point(766, 58)
        Me.cmdButton4Copy.Name = "cmdButton4Copy"
        Me.cmdButton4Copy.Size = New System.Drawing.Size(86, 24)
        Me.cmdButton4Copy.TabIndex = 40
        Me.cmdButton4Copy.Text = "Copy log"
        Me.cmdButton4Copy.UseVisualStyleBackColor = True
        '
        'txtButton4Data
        '
        Me.txtButton4Data.Location = New System.Drawing.Point(656, 106)
        Me.txtButton4Data.Multiline = True
        Me.txtButton4Data.Name = "txtButton4Data"
        Me.txtButton4Data.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtButton4Data.Size = New System.Drawing.Size(196, 48)
        Me.txtButton4Data.TabIndex = 41
        '
        'chtButton4
        '
        ChartArea4.Name = "ChartArea1"
        Me.chtButton4.ChartAreas.Add(ChartArea4)
        Me.chtButton4.Location = New System.Drawing.Point(656, 158)
        Me.chtButton4.Name = "chtButton4"
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series4.Name = "Series1"
        Me.chtButton4.Series.Add(Series4)
        Me.chtButton4.Size = New System.Drawing.Size(196, 100)
        Me.chtButton4.TabIndex = 42
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(860, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(52, 13)
        Me.Label60.TabIndex = 43
        Me.Label60.Text = "BUTTON 5"
        '
        'txtD5
        '
        Me.txtD5.Location = New System.Drawing.Point(860, 34)
        Me.txtD5.Name = "txtD5"
        Me.txtD5.Size = New System.Drawing.Size(50, 20)
        Me.txtD5.TabIndex = 44
        '
        'txtM5
        '
        Me.txtM5.Location = New System.Drawing.Point(860, 58)
        Me.txtM5.Name = "txtM5"
        Me.txtM5.Size = New System.Drawing.Size(50, 20)
        Me.txtM5.TabIndex = 45
        '
        'txtU5
        '
        Me.txtU5.Location = New System.Drawing.Point(860, 82)
        Me.txtU5.Name = "txtU5"
        Me.txtU5.Size = New System.Drawing.Size(50, 20)
        Me.txtU5.TabIndex = 46
        '
        'swiButton5
        '
        Me.swiButton5.InteractionMode = NationalInstruments.UI.BooleanInteractionMode.SwitchUntilReleased
        Me.swiButton5.Location = New System.Drawing.Point(916, 34)
        Me.swiButton5.Name = "swiButton5"
        Me.swiButton5.OnColor = System.Drawing.Color.Lime
        Me.swiButton5.Size = New System.Drawing.Size(48, 68)
        Me.swiButton5.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton5.TabIndex = 47
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(970, 37)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(52, 13)
        Me.Label81.TabIndex = 48
        Me.Label81.Text = "Samples:"
        '
        'lblButton5DataPoints
        '
        Me.lblButton5DataPoints.AutoSize = True
        Me.lblButton5DataPoints.Location = New System.Drawing.Point(1020, 37)
        Me.lblButton5DataPoints.Name = "lblButton5DataPoints"
        Me.lblButton5DataPoints.Size = New System.Drawing.Size(22, 13)
        Me.lblButton5DataPoints.TabIndex = 49
        Me.lblButton5DataPoints.Text = "n/a"
        '
        'cmdButton5Copy
        '
        Me.cmdButton5Copy.Location = New System.Drawing.Point(970, 58)
        Me.cmdButton5Copy.Name = "cmdButton5Copy"
        Me.cmdButton5Copy.Size = New System.Drawing.Size(86, 24)
        Me.cmdButton5Copy.TabIndex = 50
        Me.cmdButton5Copy.Text = "Copy log"
        Me.cmdButton5Copy.UseVisualStyleBackColor = True
        '
        'txtButton5Data
        '
        Me.txtButton5Data.Location = New System.Drawing.Point(860, 106)
        Me.txtButton5Data.Multiline = True
        Me.txtButton5Data.Name = "txtButton5Data"
        Me.txtButton5Data.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtButton5Data.Size = New System.Drawing.Size(196, 48)
        Me.txtButton5Data.TabIndex = 51
        '
        'chtButton5
        '
        ChartArea5.Name = "ChartArea1"
        Me.chtButton5.ChartAreas.Add(ChartArea5)
        Me.chtButton5.Location = New System.Drawing.Point(860, 158)
        Me.chtButton5.Name = "chtButton5"
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series5.Name = "Series1"
        Me.chtButton5.Series.Add(Series5)
        Me.chtButton5.Size = New System.Drawing.Size(196, 100)
        Me.chtButton5.TabIndex = 52
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(8, 267)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(118, 13)
        Me.Label73.TabIndex = 53
        Me.Label73.Text = "Stream cutoff (ms):"
        '
        'txtStreamCutoff
        '
        Me.txtStreamCutoff.Location = New System.Drawing.Point(112, 264)
        Me.txtStreamCutoff.Name = "txtStreamCutoff"
        Me.txtStreamCutoff.Size = New System.Drawing.Size(50, 20)
        Me.txtStreamCutoff.TabIndex = 54
        Me.txtStreamCutoff.Text = "100"
        '
        'cmdStreamCutoff
        '
        Me.cmdStreamCutoff.Location = New System.Drawing.Point(166, 262)
        Me.cmdStreamCutoff.Name = "cmdStreamCutoff"
        Me.cmdStreamCutoff.Size = New System.Drawing.Size(50, 24)
        Me.cmdStreamCutoff.TabIndex = 55
        Me.cmdStreamCutoff.Text = "Set"
        Me.cmdStreamCutoff.UseVisualStyleBackColor = True
        '
        'chkShowWhenStreaming
        '
        Me.chkShowWhenStreaming.AutoSize = True
        Me.chkShowWhenStreaming.Location = New System.Drawing.Point(232, 266)
        Me.chkShowWhenStreaming.Name = "chkShowWhenStreaming"
        Me.chkShowWhenStreaming.Size = New System.Drawing.Size(328, 17)
        Me.chkShowWhenStreaming.TabIndex = 56
        Me.chkShowWhenStreaming.Text = "Show all data, not only when thresholds are reached"
        Me.chkShowWhenStreaming.UseVisualStyleBackColor = True
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(954, 262)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(110, 24)
        Me.cmdClear.TabIndex = 57
        Me.cmdClear.Text = "Clear all"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'grpDebugging
        '
        Me.grpDebugging.Controls.Add(Me.Label62)
        Me.grpDebugging.Controls.Add(Me.Label63)
        Me.grpDebugging.Controls.Add(Me.Label64)
        Me.grpDebugging.Controls.Add(Me.Label65)
        Me.grpDebugging.Controls.Add(Me.Label66)
        Me.grpDebugging.Controls.Add(Me.Label55)
        Me.grpDebugging.Controls.Add(Me.chkChannel1Installed)
        Me.grpDebugging.Controls.Add(Me.chkChannel2Installed)
        Me.grpDebugging.Controls.Add(Me.chkChannel3Installed)
        Me.grpDebugging.Controls.Add(Me.chkChannel4Installed)
        Me.grpDebugging.Controls.Add(Me.chkChannel5Installed)
        Me.grpDebugging.Controls.Add(Me.Label70)
        Me.grpDebugging.Controls.Add(Me.txtTAR0)
        Me.grpDebugging.Controls.Add(Me.txtTAR1)
        Me.grpDebugging.Controls.Add(Me.txtTAR2)
        Me.grpDebugging.Controls.Add(Me.txtTAR3)
        Me.grpDebugging.Controls.Add(Me.txtTAR4)
        Me.grpDebugging.Controls.Add(Me.Label98)
        Me.grpDebugging.Controls.Add(Me.Label71)
        Me.grpDebugging.Controls.Add(Me.txtCAL0)
        Me.grpDebugging.Controls.Add(Me.txtCAL1)
        Me.grpDebugging.Controls.Add(Me.txtCAL2)
        Me.grpDebugging.Controls.Add(Me.txtCAL3)
        Me.grpDebugging.Controls.Add(Me.txtCAL4)
        Me.grpDebugging.Controls.Add(Me.Label99)
        Me.grpDebugging.Controls.Add(Me.Label12)
        Me.grpDebugging.Controls.Add(Me.txtSF0)
        Me.grpDebugging.Controls.Add(Me.txtSF1)
        Me.grpDebugging.Controls.Add(Me.txtSF2)
        Me.grpDebugging.Controls.Add(Me.txtSF3)
        Me.grpDebugging.Controls.Add(Me.txtSF4)
        Me.grpDebugging.Controls.Add(Me.Label61)
        Me.grpDebugging.Controls.Add(Me.txtCALcal0)
        Me.grpDebugging.Controls.Add(Me.txtCALcal1)
        Me.grpDebugging.Controls.Add(Me.txtCALcal2)
        Me.grpDebugging.Controls.Add(Me.txtCALcal3)
        Me.grpDebugging.Controls.Add(Me.txtCALcal4)
        Me.grpDebugging.Controls.Add(Me.Label100)
        Me.grpDebugging.Controls.Add(Me.Label105)
        Me.grpDebugging.Controls.Add(Me.numDBT0)
        Me.grpDebugging.Controls.Add(Me.numDBT1)
        Me.grpDebugging.Controls.Add(Me.numDBT2)
        Me.grpDebugging.Controls.Add(Me.numDBT3)
        Me.grpDebugging.Controls.Add(Me.numDBT4)
        Me.grpDebugging.Controls.Add(Me.Label101)
        Me.grpDebugging.Controls.Add(Me.Label106)
        Me.grpDebugging.Controls.Add(Me.numUBT0)
        Me.grpDebugging.Controls.Add(Me.numUBT1)
        Me.grpDebugging.Controls.Add(Me.numUBT2)
        Me.grpDebugging.Controls.Add(Me.numUBT3)
        Me.grpDebugging.Controls.Add(Me.numUBT4)
        Me.grpDebugging.Controls.Add(Me.Label102)
        Me.grpDebugging.Controls.Add(Me.Label93)
        Me.grpDebugging.Controls.Add(Me.cboCHB0)
        Me.grpDebugging.Controls.Add(Me.cboCHB1)
        Me.grpDebugging.Controls.Add(Me.cboCHB2)
        Me.grpDebugging.Controls.Add(Me.cboCHB3)
        Me.grpDebugging.Controls.Add(Me.cboCHB4)
        Me.grpDebugging.Controls.Add(Me.Label103)
        Me.grpDebugging.Controls.Add(Me.txtMODL)
        Me.grpDebugging.Controls.Add(Me.Label104)
        Me.grpDebugging.Controls.Add(Me.txtFIRM)
        Me.grpDebugging.Controls.Add(Me.Label2)
        Me.grpDebugging.Controls.Add(Me.txtSerialSpeed)
        Me.grpDebugging.Controls.Add(Me.Label96)
        Me.grpDebugging.Controls.Add(Me.numCALW)
        Me.grpDebugging.Controls.Add(Me.Label97)
        Me.grpDebugging.Controls.Add(Me.Label1)
        Me.grpDebugging.Controls.Add(Me.numHIDDebounceWindow)
        Me.grpDebugging.Controls.Add(Me.Label95)
        Me.grpDebugging.Controls.Add(Me.Label72)
        Me.grpDebugging.Controls.Add(Me.cboTTLIn1)
        Me.grpDebugging.Controls.Add(Me.Label74)
        Me.grpDebugging.Controls.Add(Me.cboTTLIn2)
        Me.grpDebugging.Controls.Add(Me.cmdGetSettingsFromQUARORIX)
        Me.grpDebugging.Controls.Add(Me.cmdCheck)
        Me.grpDebugging.Controls.Add(Me.Label94)
        Me.grpDebugging.Controls.Add(Me.chkSTRC)
        Me.grpDebugging.Controls.Add(Me.chkSERC)
        Me.grpDebugging.Controls.Add(Me.chkTTLO)
        Me.grpDebugging.Controls.Add(Me.chkLEDC)
        Me.grpDebugging.Controls.Add(Me.chkHIDC)
        Me.grpDebugging.Controls.Add(Me.chkTIHC)
        Me.grpDebugging.Location = New System.Drawing.Point(6, 488)
        Me.grpDebugging.Name = "grpDebugging"
        Me.grpDebugging.Size = New System.Drawing.Size(1072, 210)
        Me.grpDebugging.TabIndex = 9
        Me.grpDebugging.TabStop = False
        Me.grpDebugging.Text = "Running settings (debugging)"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(142, 12)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(52, 13)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "BUTTON 1"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(206, 12)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(52, 13)
        Me.Label63.TabIndex = 1
        Me.Label63.Text = "BUTTON 2"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(270, 12)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(52, 13)
        Me.Label64.TabIndex = 2
        Me.Label64.Text = "BUTTON 3"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(334, 12)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(52, 13)
        Me.Label65.TabIndex = 3
        Me.Label65.Text = "BUTTON 4"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(398, 12)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(52, 13)
        Me.Label66.TabIndex = 4
        Me.Label66.Text = "BUTTON 5"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(8, 31)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(58, 13)
        Me.Label55.TabIndex = 5
        Me.Label55.Text = "Load cell"
        '
        'chkChannel1Installed
        '
        Me.chkChannel1Installed.AutoSize = True
        Me.chkChannel1Installed.Location = New System.Drawing.Point(142, 30)
        Me.chkChannel1Installed.Name = "chkChannel1Installed"
        Me.chkChannel1Installed.Size = New System.Drawing.Size(76, 17)
        Me.chkChannel1Installed.TabIndex = 6
        Me.chkChannel1Installed.Text = "Installed"
        Me.chkChannel1Installed.UseVisualStyleBackColor = True
        '
        'chkChannel2Installed
        '
        Me.chkChannel2Installed.AutoSize = True
        Me.chkChannel2Installed.Location = New System.Drawing.Point(206, 30)
        Me.chkChannel2Installed.Name = "chkChannel2Installed"
        Me.chkChannel2Installed.Size = New System.Drawing.Size(76, 17)
        Me.chkChannel2Installed.TabIndex = 7
        Me.chkChannel2Installed.Text = "Installed"
        Me.chkChannel2Installed.UseVisualStyleBackColor = True
        '
        'chkChannel3Installed
        '
        Me.chkChannel3Installed.AutoSize = True
        Me.chkChannel3Installed.Location = New System.Drawing.Point(270, 30)
        Me.chkChannel3Installed.Name = "chkChannel3Installed"
        Me.chkChannel3Installed.Size = New System.Drawing.Size(76, 17)
        Me.chkChannel3Installed.TabIndex = 8
        Me.chkChannel3Installed.Text = "Installed"
        Me.chkChannel3Installed.UseVisualStyleBackColor = True
        '
        'chkChannel4Installed
        '
        Me.chkChannel4Installed.AutoSize = True
        Me.chkChannel4Installed.Location = New System.Drawing.Point(334, 30)
        Me.chkChannel4Installed.Name = "chkChannel4Installed"
        Me.chkChannel4Installed.Size = New System.Drawing.Size(76, 17)
        Me.chkChannel4Installed.TabIndex = 9
        Me.chkChannel4Installed.Text = "Installed"
        Me.chkChannel4Installed.UseVisualStyleBackColor = True
        '
        'chkChannel5Installed
        '
        Me.chkChannel5Installed.AutoSize = True
        Me.chkChannel5Installed.Location = New System.Drawing.Point(398, 30)
        Me.chkChannel5Installed.Name = "chkChannel5Installed"
        Me.chkChannel5Installed.Size = New System.Drawing.Size(76, 17)
        Me.chkChannel5Installed.TabIndex = 10
        Me.chkChannel5Installed.Text = "Installed"
        Me.chkChannel5Installed.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(8, 53)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(106, 13)
        Me.Label70.TabIndex = 11
        Me.Label70.Text = "Tare weight (raw)"
        '
        'txtTAR0
        '
        Me.txtTAR0.Location = New System.Drawing.Point(142, 50)
        Me.txtTAR0.Name = "txtTAR0"
        Me.txtTAR0.Size = New System.Drawing.Size(58, 20)
        Me.txtTAR0.TabIndex = 12
        '
        'txtTAR1
        '
        Me.txtTAR1.Location = New System.Drawing.Point(206, 50)
        Me.txtTAR1.Name = "txtTAR1"
        Me.txtTAR1.Size = New System.Drawing.Size(58, 20)
        Me.txtTAR1.TabIndex = 13
        '
        'txtTAR2
        '
        Me.txtTAR2.Location = New System.Drawing.Point(270, 50)
        Me.txtTAR2.Name = "txtTAR2"
        Me.txtTAR2.Size = New System.Drawing.Size(58, 20)
        Me.txtTAR2.TabIndex = 14
        '
        'txtTAR3
        '
        Me.txtTAR3.Location = New System.Drawing.Point(334, 50)
        Me.txtTAR3.Name = "txtTAR3"
        Me.txtTAR3.Size = New System.Drawing.Size(58, 20)
        Me.txtTAR3.TabIndex = 15
        '
        'txtTAR4
        '
        Me.txtTAR4.Location = New System.Drawing.Point(398, 50)
        Me.txtTAR4.Name = "txtTAR4"
        Me.txtTAR4.Size = New System.Drawing.Size(58, 20)
        Me.txtTAR4.TabIndex = 16
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(462, 53)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(22, 13)
        Me.Label98.TabIndex = 17
        Me.Label98.Text = "raw"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(8, 75)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(148, 13)
        Me.Label71.TabIndex = 18
        Me.Label71.Text = "Calibration weight (raw)"
        '
        'txtCAL0
        '
        Me.txtCAL0.Location = New System.Drawing.Point(142, 72)
        Me.txtCAL0.Name = "txtCAL0"
        Me.txtCAL0.Size = New System.Drawing.Size(58, 20)
        Me.txtCAL0.TabIndex = 19
        '
        'txtCAL1
        '
        Me.txtCAL1.Location = New System.Drawing.Point(206, 72)
        Me.txtCAL1.Name = "txtCAL1"
        Me.txtCAL1.Size = New System.Drawing.Size(58, 20)
        Me.txtCAL1.TabIndex = 20
        '
        'txtCAL2
        '
        Me.txtCAL2.Location = New System.Drawing.Point(270, 72)
        Me.txtCAL2.Name = "txtCAL2"
        Me.txtCAL2.Size = New System.Drawing.Size(58, 20)
        Me.txtCAL2.TabIndex = 21
        '
        'txtCAL3
        '
        Me.txtCAL3.Location = New System.Drawing.Point(334, 72)
        Me.txtCAL3.Name = "txtCAL3"
        Me.txtCAL3.Size = New System.Drawing.Size(58, 20)
        Me.txtCAL3.TabIndex = 22
        '
        'txtCAL4
        '
        Me.txtCAL4.Location = New System.Drawing.Point(398, 72)
        Me.txtCAL4.Name = "txtCAL4"
        Me.txtCAL4.Size = New System.Drawing.Size(58, 20)
        Me.txtCAL4.TabIndex = 23
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(462, 75)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(22, 13)
        Me.Label99.TabIndex = 24
        Me.Label99.Text = "raw"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 97)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Scaling factor"
        '
        'txtSF0
        '
        Me.txtSF0.Location = New System.Drawing.Point(142, 94)
        Me.txtSF0.Name = "txtSF0"
        Me.txtSF0.Size = New System.Drawing.Size(58, 20)
        Me.txtSF0.TabIndex = 26
        '
        'txtSF1
        '
        Me.txtSF1.Location = New System.Drawing.Point(206, 94)
        Me.txtSF1.Name = "txtSF1"
        Me.txtSF1.Size = New System.Drawing.Size(58, 20)
        Me.txtSF1.TabIndex = 27
        '
        'txtSF2
        '
        Me.txtSF2.Location = New System.Drawing.Point(270, 94)
        Me.txtSF2.Name = "txtSF2"
        Me.txtSF2.Size = New System.Drawing.Size(58, 20)
        Me.txtSF2.TabIndex = 28
        '
        'txtSF3
        '
        Me.txtSF3.Location = New System.Drawing.Point(334, 94)
        Me.txtSF3.Name = "txtSF3"
        Me.txtSF3.Size = New System.Drawing.Size(58, 20)
        Me.txtSF3.TabIndex = 29
        '
        'txtSF4
        '
        Me.txtSF4.Location = New System.Drawing.Point(398, 94)
        Me.txtSF4.Name = "txtSF4"
        Me.txtSF4.Size = New System.Drawing.Size(58, 20)
        Me.txtSF4.TabIndex = 30
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(8, 119)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(148, 13)
        Me.Label61.TabIndex = 31
        Me.Label61.Text = "Calibration (calculated)"
        '
        'txtCALcal0
        '
        Me.txtCALcal0.Location = New System.Drawing.Point(142, 116)
        Me.txtCALcal0.Name = "txtCALcal0"
        Me.txtCALcal0.Size = New System.Drawing.Size(58, 20)
        Me.txtCALcal0.TabIndex = 32
        '
        'txtCALcal1
        '
        Me.txtCALcal1.Location = New System.Drawing.Point(206, 116)
        Me.txtCALcal1.Name = "txtCALcal1"
        Me.txtCALcal1.Size = New System.Drawing.Size(58, 20)
        Me.txtCALcal1.TabIndex = 33
        '
        'txtCALcal2
        '
        Me.txtCALcal2.Location = New System.Drawing.Point(270, 116)
        Me.txtCALcal2.Name = "txtCALcal2"
        Me.txtCALcal2.Size = New System.Drawing.Size(58, 20)
        Me.txtCALcal2.TabIndex = 34
        '
        'txtCALcal3
        '
        Me.txtCALcal3.Location = New System.Drawing.Point(334, 116)
        Me.txtCALcal3.Name = "txtCALcal3"
        Me.txtCALcal3.Size = New System.Drawing.Size(58, 20)
        Me.txtCALcal3.TabIndex = 35
        '
        'txtCALcal4
        '
        Me.txtCALcal4.Location = New System.Drawing.Point(398, 116)
        Me.txtCALcal4.Name = "txtCALcal4"
        Me.txtCALcal4.Size = New System.Drawing.Size(58, 20)
        Me.txtCALcal4.TabIndex = 36
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(462, 119)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(34, 13)
        Me.Label100.TabIndex = 37
        Me.Label100.Text = "grams"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(8, 141)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(130, 13)
        Me.Label105.TabIndex = 38
        Me.Label105.Text = "Down button threshold"
        '
        'numDBT0
        '
        Me.numDBT0.Location = New System.Drawing.Point(142, 138)
        Me.numDBT0.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numDBT0.Name = "numDBT0"
        Me.numDBT0.Size = New System.Drawing.Size(58, 20)
        Me.numDBT0.TabIndex = 39
        '
        'numDBT1
        '
        Me.numDBT1.Location = New System.Drawing.Point(206, 138)
        Me.numDBT1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numDBT1.Name = "numDBT1"
        Me.numDBT1.Size = New System.Drawing.Size(58, 20)
        Me.numDBT1.TabIndex = 40
        '
        'numDBT2
        '
        Me.numDBT2.Location = New System.Drawing.Point(270, 138)
        Me.numDBT2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numDBT2.Name = "numDBT2"
        Me.numDBT2.Size = New System.Drawing.Size(58, 20)
        Me.numDBT2.TabIndex = 41
        '
        'numDBT3
        '
        Me.numDBT3.Location = New System.Drawing.Point(334, 138)
        Me.numDBT3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numDBT3.Name = "numDBT3"
        Me.numDBT3.Size = New System.Drawing.Size(58, 20)
        Me.numDBT3.TabIndex = 42
        '
        'numDBT4
        '
        Me.numDBT4.Location = New System.Drawing.Point(398, 138)
        Me.numDBT4.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numDBT4.Name = "numDBT4"
        Me.numDBT4.Size = New System.Drawing.Size(58, 20)
        Me.numDBT4.TabIndex = 43
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(462, 141)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(34, 13)
        Me.Label101.TabIndex = 44
        Me.Label101.Text = "grams"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(8, 163)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(118, 13)
        Me.Label106.TabIndex = 45
        Me.Label106.Text = "Up button threshold"
        '
        'numUBT0
        '
        Me.numUBT0.Location = New System.Drawing.Point(142, 160)
        Me.numUBT0.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numUBT0.Name = "numUBT0"
        Me.numUBT0.Size = New System.Drawing.Size(58, 20)
        Me.numUBT0.TabIndex = 46
        '
        'numUBT1
        '
        Me.numUBT1.Location = New System.Drawing.Point(206, 160)
        Me.numUBT1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numUBT1.Name = "numUBT1"
        Me.numUBT1.Size = New System.Drawing.Size(58, 20)
        Me.numUBT1.TabIndex = 47
        '
        'numUBT2
        '
        Me.numUBT2.Location = New System.Drawing.Point(270, 160)
        Me.numUBT2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numUBT2.Name = "numUBT2"
        Me.numUBT2.Size = New System.Drawing.Size(58, 20)
        Me.numUBT2.TabIndex = 48
        '
        'numUBT3
        '
        Me.numUBT3.Location = New System.Drawing.Point(334, 160)
        Me.numUBT3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numUBT3.Name = "numUBT3"
        Me.numUBT3.Size = New System.Drawing.Size(58, 20)
        Me.numUBT3.TabIndex = 49
        '
        'numUBT4
        '
        Me.numUBT4.Location = New System.Drawing.Point(398, 160)
        Me.numUBT4.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numUBT4.Name = "numUBT4"
        Me.numUBT4.Size = New System.Drawing.Size(58, 20)
        Me.numUBT4.TabIndex = 50
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(462, 163)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(34, 13)
        Me.Label102.TabIndex = 51
        Me.Label102.Text = "grams"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(8, 185)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(70, 13)
        Me.Label93.TabIndex = 52
        Me.Label93.Text = "Key to type"
        '
        'cboCHB0
        '
        Me.cboCHB0.FormattingEnabled = True
        Me.cboCHB0.Items.AddRange(New Object() {"a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0"})
        Me.cboCHB0.Location = New System.Drawing.Point(142, 182)
        Me.cboCHB0.Name = "cboCHB0"
        Me.cboCHB0.Size = New System.Drawing.Size(58, 21)
        Me.cboCHB0.TabIndex = 53
        '
        'cboCHB1
        '
        Me.cboCHB1.FormattingEnabled = True
        Me.cboCHB1.Items.AddRange(New Object() {"a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0"})
        Me.cboCHB1.Location = New System.Drawing.Point(206, 182)
        Me.cboCHB1.Name = "cboCHB1"
        Me.cboCHB1.Size = New System.Drawing.Size(58, 21)
        Me.cboCHB1.TabIndex = 54
        '
        'cboCHB2
        '
        Me.cboCHB2.FormattingEnabled = True
        Me.cboCHB2.Items.AddRange(New Object() {"a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0"})
        Me.cboCHB2.Location = New System.Drawing.Point(270, 182)
        Me.cboCHB2.Name = "cboCHB2"
        Me.cboCHB2.Size = New System.Drawing.Size(58, 21)
        Me.cboCHB2.TabIndex = 55
        '
        'cboCHB3
        '
        Me.cboCHB3.FormattingEnabled = True
        Me.cboCHB3.Items.AddRange(New Object() {"a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0"})
        Me.cboCHB3.Location = New System.Drawing.Point(334, 182)
        Me.cboCHB3.Name = "cboCHB3"
        Me.cboCHB3.Size = New System.Drawing.Size(58, 21)
        Me.cboCHB3.TabIndex = 56
        '
        'cboCHB4
        '
        Me.cboCHB4.FormattingEnabled = True
        Me.cboCHB4.Items.AddRange(New Object() {"a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0"})
        Me.cboCHB4.Location = New System.Drawing.Point(398, 182)
        Me.cboCHB4.Name = "cboCHB4"
        Me.cboCHB4.Size = New System.Drawing.Size(58, 21)
        Me.cboCHB4.TabIndex = 57
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(504, 17)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(40, 13)
        Me.Label103.TabIndex = 58
        Me.Label103.Text = "Model:"
        '
        'txtMODL
        '
        Me.txtMODL.Location = New System.Drawing.Point(630, 14)
        Me.txtMODL.Name = "txtMODL"
        Me.txtMODL.Size = New System.Drawing.Size(100, 20)
        Me.txtMODL.TabIndex = 59
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(504, 41)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(58, 13)
        Me.Label104.TabIndex = 60
        Me.Label104.Text = "Firmware:"
        '
        'txtFIRM
        '
        Me.txtFIRM.Location = New System.Drawing.Point(630, 38)
        Me.txtFIRM.Name = "txtFIRM"
        Me.txtFIRM.Size = New System.Drawing.Size(100, 20)
        Me.txtFIRM.TabIndex = 61
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(504, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 13)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Confirmed serial speed:"
        '
        'txtSerialSpeed
        '
        Me.txtSerialSpeed.Location = New System.Drawing.Point(630, 62)
        Me.txtSerialSpeed.Name = "txtSerialSpeed"
        Me.txtSerialSpeed.Size = New System.Drawing.Size(60, 20)
        Me.txtSerialSpeed.TabIndex = 63
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(504, 89)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(118, 13)
        Me.Label96.TabIndex = 64
        Me.Label96.Text = "Calibration weight:"
        '
        'numCALW
        '
        Me.numCALW.Location = New System.Drawing.Point(630, 86)
        Me.numCALW.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numCALW.Name = "numCALW"
        Me.numCALW.Size = New System.Drawing.Size(60, 20)
        Me.numCALW.TabIndex = 65
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(694, 89)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(34, 13)
        Me.Label97.TabIndex = 66
        Me.Label97.Text = "grams"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(504, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 13)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Keystroke debounce:"
        '
        'numHIDDebounceWindow
        '
        Me.numHIDDebounceWindow.Location = New System.Drawing.Point(630, 110)
        Me.numHIDDebounceWindow.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numHIDDebounceWindow.Name = "numHIDDebounceWindow"
        Me.numHIDDebounceWindow.Size = New System.Drawing.Size(60, 20)
        Me.numHIDDebounceWindow.TabIndex = 68
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(694, 113)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(16, 13)
        Me.Label95.TabIndex = 69
        Me.Label95.Text = "ms"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(504, 137)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(82, 13)
        Me.Label72.TabIndex = 70
        Me.Label72.Text = "TTL In 1 key:"
        '
        'cboTTLIn1
        '
        Me.cboTTLIn1.FormattingEnabled = True
        Me.cboTTLIn1.Items.AddRange(New Object() {"a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0"})
        Me.cboTTLIn1.Location = New System.Drawing.Point(630, 134)
        Me.cboTTLIn1.Name = "cboTTLIn1"
        Me.cboTTLIn1.Size = New System.Drawing.Size(60, 21)
        Me.cboTTLIn1.TabIndex = 71
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(504, 161)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(82, 13)
        Me.Label74.TabIndex = 72
        Me.Label74.Text = "TTL In 2 key:"
        '
        'cboTTLIn2
        '
        Me.cboTTLIn2.FormattingEnabled = True
        Me.cboTTLIn2.Items.AddRange(New Object() {"a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0"})
        Me.cboTTLIn2.Location = New System.Drawing.Point(630, 158)
        Me.cboTTLIn2.Name = "cboTTLIn2"
        Me.cboTTLIn2.Size = New System.Drawing.Size(60, 21)
        Me.cboTTLIn2.TabIndex = 73
        '
        'cmdGetSettingsFromQUARORIX
        '
        Me.cmdGetSettingsFromQUARORIX.Location = New System.Drawing.Point(504, 182)
        Me.cmdGetSettingsFromQUARORIX.Name = "cmdGetSettingsFromQUARORIX"
        Me.cmdGetSettingsFromQUARORIX.Size = New System.Drawing.Size(130, 24)
        Me.cmdGetSettingsFromQUARORIX.TabIndex = 74
        Me.cmdGetSettingsFromQUARORIX.Text = "Get running settings"
        Me.cmdGetSettingsFromQUARORIX.UseVisualStyleBackColor = True
        '
        'cmdCheck
        '
        Me.cmdCheck.Location = New System.Drawing.Point(640, 182)
        Me.cmdCheck.Name = "cmdCheck"
        Me.cmdCheck.Size = New System.Drawing.Size(70, 24)
        Me.cmdCheck.TabIndex = 75
        Me.cmdCheck.Text = "Check"
        Me.cmdCheck.UseVisualStyleBackColor = True
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(748, 14)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(64, 13)
        Me.Label94.TabIndex = 76
        Me.Label94.Text = "Pad modes:"
        '
        'chkSTRC
        '
        Me.chkSTRC.AutoSize = True
        Me.chkSTRC.Location = New System.Drawing.Point(748, 32)
        Me.chkSTRC.Name = "chkSTRC"
        Me.chkSTRC.Size = New System.Drawing.Size(274, 17)
        Me.chkSTRC.TabIndex = 77
        Me.chkSTRC.Text = "Stream constantly, whatever the thresholds"
        Me.chkSTRC.UseVisualStyleBackColor = True
        '
        'chkSERC
        '
        Me.chkSERC.AutoSize = True
        Me.chkSERC.Location = New System.Drawing.Point(748, 54)
        Me.chkSERC.Name = "chkSERC"
        Me.chkSERC.Size = New System.Drawing.Size(268, 17)
        Me.chkSERC.TabIndex = 78
        Me.chkSERC.Text = "Stream when a button threshold is reached"
        Me.chkSERC.UseVisualStyleBackColor = True
        '
        'chkTTLO
        '
        Me.chkTTLO.AutoSize = True
        Me.chkTTLO.Location = New System.Drawing.Point(748, 76)
        Me.chkTTLO.Name = "chkTTLO"
        Me.chkTTLO.Size = New System.Drawing.Size(280, 17)
        Me.chkTTLO.TabIndex = 79
        Me.chkTTLO.Text = "TTL output for each button at its threshold"
        Me.chkTTLO.UseVisualStyleBackColor = True
        '
        'chkLEDC
        '
        Me.chkLEDC.AutoSize = True
        Me.chkLEDC.Location = New System.Drawing.Point(748, 98)
        Me.chkLEDC.Name = "chkLEDC"
        Me.chkLEDC.Size = New System.Drawing.Size(238, 17)
        Me.chkLEDC.TabIndex = 80
        Me.chkLEDC.Text = "LED for each button at its threshold"
        Me.chkLEDC.UseVisualStyleBackColor = True
        '
        'chkHIDC
        '
        Me.chkHIDC.AutoSize = True
        Me.chkHIDC.Location = New System.Drawing.Point(748, 120)
        Me.chkHIDC.Name = "chkHIDC"
        Me.chkHIDC.Size = New System.Drawing.Size(274, 17)
        Me.chkHIDC.TabIndex = 81
        Me.chkHIDC.Text = "Keystroke for each button at its threshold"
        Me.chkHIDC.UseVisualStyleBackColor = True
        '
        'chkTIHC
        '
        Me.chkTIHC.AutoSize = True
        Me.chkTIHC.Location = New System.Drawing.Point(748, 142)
        Me.chkTIHC.Name = "chkTIHC"
        Me.chkTIHC.Size = New System.Drawing.Size(238, 17)
        Me.chkTIHC.TabIndex = 82
        Me.chkTIHC.Text = "Keystroke for each TTL In event mark"
        Me.chkTIHC.UseVisualStyleBackColor = True
        '
        'grpKeyboard
        '
        Me.grpKeyboard.Controls.Add(Me.Button65)
        Me.grpKeyboard.Controls.Add(Me.Button66)
        Me.grpKeyboard.Controls.Add(Me.Button70)
        Me.grpKeyboard.Controls.Add(Me.Button74)
        Me.grpKeyboard.Controls.Add(Me.Button67)
        Me.grpKeyboard.Controls.Add(Me.Button71)
        Me.grpKeyboard.Controls.Add(Me.Button75)
        Me.grpKeyboard.Controls.Add(Me.Button68)
        Me.grpKeyboard.Controls.Add(Me.Button72)
        Me.grpKeyboard.Controls.Add(Me.Button76)
        Me.grpKeyboard.Controls.Add(Me.Button69)
        Me.grpKeyboard.Controls.Add(Me.Button73)
        Me.grpKeyboard.Controls.Add(Me.Button77)
        Me.grpKeyboard.Controls.Add(Me.Button78)
        Me.grpKeyboard.Controls.Add(Me.Button79)
        Me.grpKeyboard.Controls.Add(Me.Button80)
        Me.grpKeyboard.Controls.Add(Me.Button106)
        Me.grpKeyboard.Controls.Add(Me.Button64)
        Me.grpKeyboard.Controls.Add(Me.Button28)
        Me.grpKeyboard.Controls.Add(Me.Button29)
        Me.grpKeyboard.Controls.Add(Me.Button30)
        Me.grpKeyboard.Controls.Add(Me.Button31)
        Me.grpKeyboard.Controls.Add(Me.Button32)
        Me.grpKeyboard.Controls.Add(Me.Button33)
        Me.grpKeyboard.Controls.Add(Me.Button34)
        Me.grpKeyboard.Controls.Add(Me.Button35)
        Me.grpKeyboard.Controls.Add(Me.Button36)
        Me.grpKeyboard.Controls.Add(Me.Button37)
        Me.grpKeyboard.Controls.Add(Me.Button50)
        Me.grpKeyboard.Controls.Add(Me.Button51)
        Me.grpKeyboard.Controls.Add(Me.Button52)
        Me.grpKeyboard.Controls.Add(Me.Button87)
        Me.grpKeyboard.Controls.Add(Me.Button88)
        Me.grpKeyboard.Controls.Add(Me.Button89)
        Me.grpKeyboard.Controls.Add(Me.Button97)
        Me.grpKeyboard.Controls.Add(Me.Button98)
        Me.grpKeyboard.Controls.Add(Me.Button99)
        Me.grpKeyboard.Controls.Add(Me.Button100)
        Me.grpKeyboard.Controls.Add(Me.Button81)
        Me.grpKeyboard.Controls.Add(Me.Button1)
        Me.grpKeyboard.Controls.Add(Me.Button2)
        Me.grpKeyboard.Controls.Add(Me.Button3)
        Me.grpKeyboard.Controls.Add(Me.Button4)
        Me.grpKeyboard.Controls.Add(Me.Button5)
        Me.grpKeyboard.Controls.Add(Me.Button6)
        Me.grpKeyboard.Controls.Add(Me.Button7)
        Me.grpKeyboard.Controls.Add(Me.Button8)
        Me.grpKeyboard.Controls.Add(Me.Button9)
        Me.grpKeyboard.Controls.Add(Me.Button10)
        Me.grpKeyboard.Controls.Add(Me.Button48)
        Me.grpKeyboard.Controls.Add(Me.Button49)
        Me.grpKeyboard.Controls.Add(Me.Button104)
        Me.grpKeyboard.Controls.Add(Me.Button90)
        Me.grpKeyboard.Controls.Add(Me.Button91)
        Me.grpKeyboard.Controls.Add(Me.Button92)
        Me.grpKeyboard.Controls.Add(Me.Button38)
        Me.grpKeyboard.Controls.Add(Me.Button39)
        Me.grpKeyboard.Controls.Add(Me.Button40)
        Me.grpKeyboard.Controls.Add(Me.Button101)
        Me.grpKeyboard.Controls.Add(Me.Button82)
        Me.grpKeyboard.Controls.Add(Me.Button11)
        Me.grpKeyboard.Controls.Add(Me.Button12)
        Me.grpKeyboard.Controls.Add(Me.Button13)
        Me.grpKeyboard.Controls.Add(Me.Button14)
        Me.grpKeyboard.Controls.Add(Me.Button15)
        Me.grpKeyboard.Controls.Add(Me.Button16)
        Me.grpKeyboard.Controls.Add(Me.Button17)
        Me.grpKeyboard.Controls.Add(Me.Button18)
        Me.grpKeyboard.Controls.Add(Me.Button19)
        Me.grpKeyboard.Controls.Add(Me.Button53)
        Me.grpKeyboard.Controls.Add(Me.Button54)
        Me.grpKeyboard.Controls.Add(Me.Button55)
        Me.grpKeyboard.Controls.Add(Me.Button41)
        Me.grpKeyboard.Controls.Add(Me.Button42)
        Me.grpKeyboard.Controls.Add(Me.Button43)
        Me.grpKeyboard.Controls.Add(Me.Button59)
        Me.grpKeyboard.Controls.Add(Me.Button105)
        Me.grpKeyboard.Controls.Add(Me.Button20)
        Me.grpKeyboard.Controls.Add(Me.Button21)
        Me.grpKeyboard.Controls.Add(Me.Button22)
        Me.grpKeyboard.Controls.Add(Me.Button23)
        Me.grpKeyboard.Controls.Add(Me.Button24)
        Me.grpKeyboard.Controls.Add(Me.Button25)
        Me.grpKeyboard.Controls.Add(Me.Button26)
        Me.grpKeyboard.Controls.Add(Me.Button56)
        Me.grpKeyboard.Controls.Add(Me.Button57)
        Me.grpKeyboard.Controls.Add(Me.Button58)
        Me.grpKeyboard.Controls.Add(Me.Button83)
        Me.grpKeyboard.Controls.Add(Me.Button93)
        Me.grpKeyboard.Controls.Add(Me.Button44)
        Me.grpKeyboard.Controls.Add(Me.Button45)
        Me.grpKeyboard.Controls.Add(Me.Button46)
        Me.grpKeyboard.Controls.Add(Me.Button102)
        Me.grpKeyboard.Controls.Add(Me.Button63)
        Me.grpKeyboard.Controls.Add(Me.Button85)
        Me.grpKeyboard.Controls.Add(Me.Button60)
        Me.grpKeyboard.Controls.Add(Me.Button27)
        Me.grpKeyboard.Controls.Add(Me.Button86)
        Me.grpKeyboard.Controls.Add(Me.Button61)
        Me.grpKeyboard.Controls.Add(Me.Button62)
        Me.grpKeyboard.Controls.Add(Me.Button84)
        Me.grpKeyboard.Controls.Add(Me.Button94)
        Me.grpKeyboard.Controls.Add(Me.Button95)
        Me.grpKeyboard.Controls.Add(Me.Button96)
        Me.grpKeyboard.Controls.Add(Me.Button47)
        Me.grpKeyboard.Controls.Add(Me.Button103)
        Me.grpKeyboard.Controls.Add(Me.Label83)
        Me.grpKeyboard.Controls.Add(Me.txtKeyBoardHID)
        Me.grpKeyboard.Controls.Add(Me.Label84)
        Me.grpKeyboard.Controls.Add(Me.lblKey)
        Me.grpKeyboard.Controls.Add(Me.cmdClearHIDPreview)
        Me.grpKeyboard.Controls.Add(Me.cmdCopyHIDPreview)
        Me.grpKeyboard.Location = New System.Drawing.Point(6, 702)
        Me.grpKeyboard.Name = "grpKeyboard"
        Me.grpKeyboard.Size = New System.Drawing.Size(1072, 172)
        Me.grpKeyboard.TabIndex = 10
        Me.grpKeyboard.TabStop = False
        Me.grpKeyboard.Text = "Keyboard HID preview"
        '
        'Button65
        '
        Me.Button65.Location = New System.Drawing.Point(10, 18)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(34, 22)
        Me.Button65.TabIndex = 0
        Me.Button65.Text = "Esc"
        Me.Button65.UseVisualStyleBackColor = True
        '
        'Button66
        '
        Me.Button66.Location = New System.Drawing.Point(82, 18)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(34, 22)
        Me.Button66.TabIndex = 1
        Me.Button66.Text = "F1"
        Me.Button66.UseVisualStyleBackColor = True
        '
        'Button70
        '
        Me.Button70.Location = New System.Drawing.Point(244, 18)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(34, 22)
        Me.Button70.TabIndex = 2
        Me.Button70.Text = "F5"
        Me.Button70.UseVisualStyleBackColor = True
        '
        'Button74
        '
        Me.Button74.Location = New System.Drawing.Point(406, 18)
        Me.Button74.Name = "Button74"
        Me.Button74.Size = New System.Drawing.Size(34, 22)
        Me.Button74.TabIndex = 3
        Me.Button74.Text = "F9"
        Me.Button74.UseVisualStyleBackColor = True
        '
        'Button67
        '
        Me.Button67.Location = New System.Drawing.Point(118, 18)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(34, 22)
        Me.Button67.TabIndex = 4
        Me.Button67.Text = "F2"
        Me.Button67.UseVisualStyleBackColor = True
        '
        'Button71
        '
        Me.Button71.Location = New System.Drawing.Point(280, 18)
        Me.Button71.Name = "Button71"
        Me.Button71.Size = New System.Drawing.Size(34, 22)
        Me.Button71.TabIndex = 5
        Me.Button71.Text = "F6"
        Me.Button71.UseVisualStyleBackColor = True
        '
        'Button75
        '
        Me.Button75.Location = New System.Drawing.Point(442, 18)
        Me.Button75.Name = "Button75"
        Me.Button75.Size = New System.Drawing.Size(34, 22)
        Me.Button75.TabIndex = 6
        Me.Button75.Text = "F10"
        Me.Button75.UseVisualStyleBackColor = True
        '
        'Button68
        '
        Me.Button68.Location = New System.Drawing.Point(154, 18)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(34, 22)
        Me.Button68.TabIndex = 7
        Me.Button68.Text = "F3"
        Me.Button68.UseVisualStyleBackColor = True
        '
        'Button72
        '
        Me.Button72.Location = New System.Drawing.Point(316, 18)
        Me.Button72.Name = "Button72"
        Me.Button72.Size = New System.Drawing.Size(34, 22)
        Me.Button72.TabIndex = 8
        Me.Button72.Text = "F7"
        Me.Button72.UseVisualStyleBackColor = True
        '
        'Button76
        '
        Me.Button76.Location = New System.Drawing.Point(478, 18)
        Me.Button76.Name = "Button76"
        Me.Button76.Size = New System.Drawing.Size(34, 22)
        Me.Button76.TabIndex = 9
        Me.Button76.Text = "F11"
        Me.Button76.UseVisualStyleBackColor = True
        '
        'Button69
        '
        Me.Button69.Location = New System.Drawing.Point(190, 18)
        Me.Button69.Name = "Button69"
        Me.Button69.Size = New System.Drawing.Size(34, 22)
        Me.Button69.TabIndex = 10
        Me.Button69.Text = "F4"
        Me.Button69.UseVisualStyleBackColor = True
        '
        'Button73
        '
        Me.Button73.Location = New System.Drawing.Point(352, 18)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(34, 22)
        Me.Button73.TabIndex = 11
        Me.Button73.Text = "F8"
        Me.Button73.UseVisualStyleBackColor = True
        '
        'Button77
        '
        Me.Button77.Location = New System.Drawing.Point(514, 18)
        Me.Button77.Name = "Button77"
        Me.Button77.Size = New System.Drawing.Size(34, 22)
        Me.Button77.TabIndex = 12
        Me.Button77.Text = "F12"
        Me.Button77.UseVisualStyleBackColor = True
        '
        'Button78
        '
        Me.Button78.Location = New System.Drawing.Point(562, 18)
        Me.Button78.Name = "Button78"
        Me.Button78.Size = New System.Drawing.Size(42, 22)
        Me.Button78.TabIndex = 13
        Me.Button78.Text = "PrtSc"
        Me.Button78.UseVisualStyleBackColor = True
        '
        'Button79
        '
        Me.Button79.Location = New System.Drawing.Point(606, 18)
        Me.Button79.Name = "Button79"
        Me.Button79.Size = New System.Drawing.Size(42, 22)
        Me.Button79.TabIndex = 14
        Me.Button79.Text = "ScrLk"
        Me.Button79.UseVisualStyleBackColor = True
        '
        'Button80
        '
        Me.Button80.Location = New System.Drawing.Point(650, 18)
        Me.Button80.Name = "Button80"
        Me.Button80.Size = New System.Drawing.Size(42, 22)
        Me.Button80.TabIndex = 15
        Me.Button80.Text = "Pause"
        Me.Button80.UseVisualStyleBackColor = True
        '
        'Button106
        '
        Me.Button106.Location = New System.Drawing.Point(706, 18)
        Me.Button106.Name = "Button106"
        Me.Button106.Size = New System.Drawing.Size(70, 22)
        Me.Button106.TabIndex = 16
        Me.Button106.Text = "Button106"
        Me.Button106.UseVisualStyleBackColor = True
        '
        'Button64
        '
        Me.Button64.Location = New System.Drawing.Point(10, 46)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(34, 22)
        Me.Button64.TabIndex = 17
        Me.Button64.Text = "`"
        Me.Button64.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(46, 46)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(34, 22)
        Me.Button28.TabIndex = 18
        Me.Button28.Text = "1"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(82, 46)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(34, 22)
        Me.Button29.TabIndex = 19
        Me.Button29.Text = "2"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(118, 46)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(34, 22)
        Me.Button30.TabIndex = 20
        Me.Button30.Text = "3"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(154, 46)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(34, 22)
        Me.Button31.TabIndex = 21
        Me.Button31.Text = "4"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(190, 46)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(34, 22)
        Me.Button32.TabIndex = 22
        Me.Button32.Text = "5"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(226, 46)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(34, 22)
        Me.Button33.TabIndex = 23
        Me.Button33.Text = "6"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(262, 46)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(34, 22)
        Me.Button34.TabIndex = 24
        Me.Button34.Text = "7"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(298, 46)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(34, 22)
        Me.Button35.TabIndex = 25
        Me.Button35.Text = "8"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(334, 46)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(34, 22)
        Me.Button36.TabIndex = 26
        Me.Button36.Text = "9"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(370, 46)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(34, 22)
        Me.Button37.TabIndex = 27
        Me.Button37.Text = "0"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button50
        '
        Me.Button50.Location = New System.Drawing.Point(406, 46)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(34, 22)
        Me.Button50.TabIndex = 28
        Me.Button50.Text = "-"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.Location = New System.Drawing.Point(442, 46)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(34, 22)
        Me.Button51.TabIndex = 29
        Me.Button51.Text = "="
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(478, 46)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(70, 22)
        Me.Button52.TabIndex = 30
        Me.Button52.Text = "Backspace"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button87
        '
        Me.Button87.Location = New System.Drawing.Point(562, 46)
        Me.Button87.Name = "Button87"
        Me.Button87.Size = New System.Drawing.Size(42, 22)
        Me.Button87.TabIndex = 31
        Me.Button87.Text = "Ins"
        Me.Button87.UseVisualStyleBackColor = True
        '
        'Button88
        '
        Me.Button88.Location = New System.Drawing.Point(606, 46)
        Me.Button88.Name = "Button88"
        Me.Button88.Size = New System.Drawing.Size(42, 22)
        Me.Button88.TabIndex = 32
        Me.Button88.Text = "Home"
        Me.Button88.UseVisualStyleBackColor = True
        '
        'Button89
        '
        Me.Button89.Location = New System.Drawing.Point(650, 46)
        Me.Button89.Name = "Button89"
        Me.Button89.Size = New System.Drawing.Size(42, 22)
        Me.Button89.TabIndex = 33
        Me.Button89.Text = "PgUp"
        Me.Button89.UseVisualStyleBackColor = True
        '
        'Button97
        '
        Me.Button97.Location = New System.Drawing.Point(706, 46)
        Me.Button97.Name = "Button97"
        Me.Button97.Size = New System.Drawing.Size(34, 22)
        Me.Button97.TabIndex = 34
        Me.Button97.Text = "Num"
        Me.Button97.UseVisualStyleBackColor = True
        '
        'Button98
        '
        Me.Button98.Location = New System.Drawing.Point(742, 46)
        Me.Button98.Name = "Button98"
        Me.Button98.Size = New System.Drawing.Size(34, 22)
        Me.Button98.TabIndex = 35
        Me.Button98.Text = "/"
        Me.Button98.UseVisualStyleBackColor = True
        '
        'Button99
        '
        Me.Button99.Location = New System.Drawing.Point(778, 46)
        Me.Button99.Name = "Button99"
        Me.Button99.Size = New System.Drawing.Size(34, 22)
        Me.Button99.TabIndex = 36
        Me.Button99.Text = "*"
        Me.Button99.UseVisualStyleBackColor = True
        '
        'Button100
        '
        Me.Button100.Location = New System.Drawing.Point(814, 46)
        Me.Button100.Name = "Button100"
        Me.Button100.Size = New System.Drawing.Size(34, 22)
        Me.Button100.TabIndex = 37
        Me.Button100.Text = "-"
        Me.Button100.UseVisualStyleBackColor = True
        '
        'Button81
        '
        Me.Button81.Location = New System.Drawing.Point(10, 70)
        Me.Button81.Name = "Button81"
        Me.Button81.Size = New System.Drawing.Size(52, 22)
        Me.Button81.TabIndex = 38
        Me.Button81.Text = "Tab"
        Me.Button81.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(64, 70)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(34, 22)
        Me.Button1.TabIndex = 39
        Me.Button1.Text = "Q"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(100, 70)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(34, 22)
        Me.Button2.TabIndex = 40
        Me.Button2.Text = "W"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(136, 70)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(34, 22)
        Me.Button3.TabIndex = 41
        Me.Button3.Text = "E"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(172, 70)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(34, 22)
        Me.Button4.TabIndex = 42
        Me.Button4.Text = "R"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(208, 70)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(34, 22)
        Me.Button5.TabIndex = 43
        Me.Button5.Text = "T"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(244, 70)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(34, 22)
        Me.Button6.TabIndex = 44
        Me.Button6.Text = "Y"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(280, 70)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(34, 22)
        Me.Button7.TabIndex = 45
        Me.Button7.Text = "U"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(316, 70)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(34, 22)
        Me.Button8.TabIndex = 46
        Me.Button8.Text = "I"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(352, 70)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(34, 22)
        Me.Button9.TabIndex = 47
        Me.Button9.Text = "O"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(388, 70)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(34, 22)
        Me.Button10.TabIndex = 48
        Me.Button10.Text = "P"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button48
        '
        Me.Button48.Location = New System.Drawing.Point(424, 70)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(34, 22)
        Me.Button48.TabIndex = 49
        Me.Button48.Text = "["
        Me.Button48.UseVisualStyleBackColor = True
        '
        'Button49
        '
        Me.Button49.Location = New System.Drawing.Point(460, 70)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(34, 22)
        Me.Button49.TabIndex = 50
        Me.Button49.Text = "]"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Button104
        '
        Me.Button104.Location = New System.Drawing.Point(505, 70)
        Me.Button104.Name = "Button104"
        Me.Button104.Size = New System.Drawing.Size(43, 46)
        Me.Button104.TabIndex = 51
        Me.Button104.Text = "Enter"
        Me.Button104.UseVisualStyleBackColor = True
        '
        'Button90
        '
        Me.Button90.Location = New System.Drawing.Point(562, 70)
        Me.Button90.Name = "Button90"
        Me.Button90.Size = New System.Drawing.Size(42, 22)
        Me.Button90.TabIndex = 52
        Me.Button90.Text = "Del"
        Me.Button90.UseVisualStyleBackColor = True
        '
        'Button91
        '
        Me.Button91.Location = New System.Drawing.Point(606, 70)
        Me.Button91.Name = "Button91"
        Me.Button91.Size = New System.Drawing.Size(42, 22)
        Me.Button91.TabIndex = 53
        Me.Button91.Text = "End"
        Me.Button91.UseVisualStyleBackColor = True
        '
        'Button92
        '
        Me.Button92.Location = New System.Drawing.Point(650, 70)
        Me.Button92.Name = "Button92"
        Me.Button92.Size = New System.Drawing.Size(42, 22)
        Me.Button92.TabIndex = 54
        Me.Button92.Text = "PgDn"
        Me.Button92.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(706, 70)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(34, 22)
        Me.Button38.TabIndex = 55
        Me.Button38.Text = "7"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(742, 70)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(34, 22)
        Me.Button39.TabIndex = 56
        Me.Button39.Text = "8"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(778, 70)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(34, 22)
        Me.Button40.TabIndex = 57
        Me.Button40.Text = "9"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button101
        '
        Me.Button101.Location = New System.Drawing.Point(814, 70)
        Me.Button101.Name = "Button101"
        Me.Button101.Size = New System.Drawing.Size(34, 46)
        Me.Button101.TabIndex = 58
        Me.Button101.Text = "+"
        Me.Button101.UseVisualStyleBackColor = True
        '
        'Button82
        '
        Me.Button82.Location = New System.Drawing.Point(10, 94)
        Me.Button82.Name = "Button82"
        Me.Button82.Size = New System.Drawing.Size(61, 22)
        Me.Button82.TabIndex = 59
        Me.Button82.Text = "Caps"
        Me.Button82.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(73, 94)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(34, 22)
        Me.Button11.TabIndex = 60
        Me.Button11.Text = "A"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(109, 94)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(34, 22)
        Me.Button12.TabIndex = 61
        Me.Button12.Text = "S"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(145, 94)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(34, 22)
        Me.Button13.TabIndex = 62
        Me.Button13.Text = "D"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(181, 94)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(34, 22)
        Me.Button14.TabIndex = 63
        Me.Button14.Text = "F"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(217, 94)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(34, 22)
        Me.Button15.TabIndex = 64
        Me.Button15.Text = "G"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(253, 94)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(34, 22)
        Me.Button16.TabIndex = 65
        Me.Button16.Text = "H"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(289, 94)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(34, 22)
        Me.Button17.TabIndex = 66
        Me.Button17.Text = "J"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(325, 94)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(34, 22)
        Me.Button18.TabIndex = 67
        Me.Button18.Text = "K"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(361, 94)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(34, 22)
        Me.Button19.TabIndex = 68
        Me.Button19.Text = "L"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button53
        '
        Me.Button53.Location = New System.Drawing.Point(397, 94)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(34, 22)
        Me.Button53.TabIndex = 69
        Me.Button53.Text = ";"
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Location = New System.Drawing.Point(433, 94)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(34, 22)
        Me.Button54.TabIndex = 70
        Me.Button54.Text = "'"
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Button55
        '
        Me.Button55.Location = New System.Drawing.Point(469, 94)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(34, 22)
        Me.Button55.TabIndex = 71
        Me.Button55.Text = "#"
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(706, 94)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(34, 22)
        Me.Button41.TabIndex = 72
        Me.Button41.Text = "4"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(742, 94)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(34, 22)
        Me.Button42.TabIndex = 73
        Me.Button42.Text = "5"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(778, 94)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(34, 22)
        Me.Button43.TabIndex = 74
        Me.Button43.Text = "6"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button59
        '
        Me.Button59.Location = New System.Drawing.Point(10, 118)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(43, 22)
        Me.Button59.TabIndex = 75
        Me.Button59.Text = "Shift"
        Me.Button59.UseVisualStyleBackColor = True
        '
        'Button105
        '
        Me.Button105.Location = New System.Drawing.Point(55, 118)
        Me.Button105.Name = "Button105"
        Me.Button105.Size = New System.Drawing.Size(34, 22)
        Me.Button105.TabIndex = 76
        Me.Button105.Text = "\"
        Me.Button105.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(91, 118)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(34, 22)
        Me.Button20.TabIndex = 77
        Me.Button20.Text = "Z"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(127, 118)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(34, 22)
        Me.Button21.TabIndex = 78
        Me.Button21.Text = "X"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(163, 118)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(34, 22)
        Me.Button22.TabIndex = 79
        Me.Button22.Text = "C"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(199, 118)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(34, 22)
        Me.Button23.TabIndex = 80
        Me.Button23.Text = "V"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(235, 118)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(34, 22)
        Me.Button24.TabIndex = 81
        Me.Button24.Text = "B"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(271, 118)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(34, 22)
        Me.Button25.TabIndex = 82
        Me.Button25.Text = "N"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(307, 118)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(34, 22)
        Me.Button26.TabIndex = 83
        Me.Button26.Text = "M"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button56
        '
        Me.Button56.Location = New System.Drawing.Point(343, 118)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(34, 22)
        Me.Button56.TabIndex = 84
        Me.Button56.Text = ","
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Button57
        '
        Me.Button57.Location = New System.Drawing.Point(379, 118)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(34, 22)
        Me.Button57.TabIndex = 85
        Me.Button57.Text = "."
        Me.Button57.UseVisualStyleBackColor = True
        '
        'Button58
        '
        Me.Button58.Location = New System.Drawing.Point(415, 118)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(34, 22)
        Me.Button58.TabIndex = 86
        Me.Button58.Text = "/"
        Me.Button58.UseVisualStyleBackColor = True
        '
        'Button83
        '
        Me.Button83.Location = New System.Drawing.Point(451, 118)
        Me.Button83.Name = "Button83"
        Me.Button83.Size = New System.Drawing.Size(97, 22)
        Me.Button83.TabIndex = 87
        Me.Button83.Text = "Shift"
        Me.Button83.UseVisualStyleBackColor = True
        '
        'Button93
        '
        Me.Button93.Location = New System.Drawing.Point(606, 118)
        Me.Button93.Name = "Button93"
        Me.Button93.Size = New System.Drawing.Size(42, 22)
        Me.Button93.TabIndex = 88
        Me.Button93.Text = "Up"
        Me.Button93.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(706, 118)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(34, 22)
        Me.Button44.TabIndex = 89
        Me.Button44.Text = "1"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.Location = New System.Drawing.Point(742, 118)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(34, 22)
        Me.Button45.TabIndex = 90
        Me.Button45.Text = "2"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.Location = New System.Drawing.Point(778, 118)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(34, 22)
        Me.Button46.TabIndex = 91
        Me.Button46.Text = "3"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Button102
        '
        Me.Button102.Location = New System.Drawing.Point(814, 118)
        Me.Button102.Name = "Button102"
        Me.Button102.Size = New System.Drawing.Size(34, 46)
        Me.Button102.TabIndex = 92
        Me.Button102.Text = "Enter"
        Me.Button102.UseVisualStyleBackColor = True
        '
        'Button63
        '
        Me.Button63.Location = New System.Drawing.Point(10, 142)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(43, 22)
        Me.Button63.TabIndex = 93
        Me.Button63.Text = "Ctrl"
        Me.Button63.UseVisualStyleBackColor = True
        '
        'Button85
        '
        Me.Button85.Location = New System.Drawing.Point(55, 142)
        Me.Button85.Name = "Button85"
        Me.Button85.Size = New System.Drawing.Size(43, 22)
        Me.Button85.TabIndex = 94
        Me.Button85.Text = "Win"
        Me.Button85.UseVisualStyleBackColor = True
        '
        'Button60
        '
        Me.Button60.Location = New System.Drawing.Point(100, 142)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(43, 22)
        Me.Button60.TabIndex = 95
        Me.Button60.Text = "Alt"
        Me.Button60.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(145, 142)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(223, 22)
        Me.Button27.TabIndex = 96
        Me.Button27.Text = "Space"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button86
        '
        Me.Button86.Location = New System.Drawing.Point(370, 142)
        Me.Button86.Name = "Button86"
        Me.Button86.Size = New System.Drawing.Size(43, 22)
        Me.Button86.TabIndex = 97
        Me.Button86.Text = "Alt Gr"
        Me.Button86.UseVisualStyleBackColor = True
        '
        'Button61
        '
        Me.Button61.Location = New System.Drawing.Point(415, 142)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(43, 22)
        Me.Button61.TabIndex = 98
        Me.Button61.Text = "Win"
        Me.Button61.UseVisualStyleBackColor = True
        '
        'Button62
        '
        Me.Button62.Location = New System.Drawing.Point(460, 142)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(43, 22)
        Me.Button62.TabIndex = 99
        Me.Button62.Text = "Menu"
        Me.Button62.UseVisualStyleBackColor = True
        '
        'Button84
        '
        Me.Button84.Location = New System.Drawing.Point(505, 142)
        Me.Button84.Name = "Button84"
        Me.Button84.Size = New System.Drawing.Size(43, 22)
        Me.Button84.TabIndex = 100
        Me.Button84.Text = "Ctrl"
        Me.Button84.UseVisualStyleBackColor = True
        '
        'Button94
        '
        Me.Button94.Location = New System.Drawing.Point(562, 142)
        Me.Button94.Name = "Button94"
        Me.Button94.Size = New System.Drawing.Size(42, 22)
        Me.Button94.TabIndex = 101
        Me.Button94.Text = "Left"
        Me.Button94.UseVisualStyleBackColor = True
        '
        'Button95
        '
        Me.Button95.Location = New System.Drawing.Point(606, 142)
        Me.Button95.Name = "Button95"
        Me.Button95.Size = New System.Drawing.Size(42, 22)
        Me.Button95.TabIndex = 102
        Me.Button95.Text = "Down"
        Me.Button95.UseVisualStyleBackColor = True
        '
        'Button96
        '
        Me.Button96.Location = New System.Drawing.Point(650, 142)
        Me.Button96.Name = "Button96"
        Me.Button96.Size = New System.Drawing.Size(42, 22)
        Me.Button96.TabIndex = 103
        Me.Button96.Text = "Right"
        Me.Button96.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.Location = New System.Drawing.Point(706, 142)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(70, 22)
        Me.Button47.TabIndex = 104
        Me.Button47.Text = "0"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button103
        '
        Me.Button103.Location = New System.Drawing.Point(778, 142)
        Me.Button103.Name = "Button103"
        Me.Button103.Size = New System.Drawing.Size(34, 22)
        Me.Button103.TabIndex = 105
        Me.Button103.Text = "."
        Me.Button103.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(862, 18)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(106, 13)
        Me.Label83.TabIndex = 106
        Me.Label83.Text = "Typed by the pad:"
        '
        'txtKeyBoardHID
        '
        Me.txtKeyBoardHID.Location = New System.Drawing.Point(862, 34)
        Me.txtKeyBoardHID.Multiline = True
        Me.txtKeyBoardHID.Name = "txtKeyBoardHID"
        Me.txtKeyBoardHID.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKeyBoardHID.Size = New System.Drawing.Size(202, 84)
        Me.txtKeyBoardHID.TabIndex = 107
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(862, 126)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(58, 13)
        Me.Label84.TabIndex = 108
        Me.Label84.Text = "Key code:"
        '
        'lblKey
        '
        Me.lblKey.AutoSize = True
        Me.lblKey.Location = New System.Drawing.Point(922, 126)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(22, 13)
        Me.lblKey.TabIndex = 109
        Me.lblKey.Text = "Key"
        '
        'cmdClearHIDPreview
        '
        Me.cmdClearHIDPreview.Location = New System.Drawing.Point(862, 142)
        Me.cmdClearHIDPreview.Name = "cmdClearHIDPreview"
        Me.cmdClearHIDPreview.Size = New System.Drawing.Size(90, 24)
        Me.cmdClearHIDPreview.TabIndex = 110
        Me.cmdClearHIDPreview.Text = "Clear"
        Me.cmdClearHIDPreview.UseVisualStyleBackColor = True
        '
        'cmdCopyHIDPreview
        '
        Me.cmdCopyHIDPreview.Location = New System.Drawing.Point(958, 142)
        Me.cmdCopyHIDPreview.Name = "cmdCopyHIDPreview"
        Me.cmdCopyHIDPreview.Size = New System.Drawing.Size(90, 24)
        Me.cmdCopyHIDPreview.TabIndex = 111
        Me.cmdCopyHIDPreview.Text = "Copy"
        Me.cmdCopyHIDPreview.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1084, 900)
        Me.Controls.Add(Me.grpKeyboard)
        Me.Controls.Add(Me.grpDebugging)
        Me.Controls.Add(Me.grpGrphs)
        Me.Controls.Add(Me.cmdDebug)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.tooToolStrip)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALROTEC Pressure Sensitive URP Configuration Utility"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tooToolStrip.ResumeLayout(False)
        Me.tooToolStrip.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.grpGrphs.ResumeLayout(False)
        Me.grpGrphs.PerformLayout()
        Me.grpDebugging.ResumeLayout(False)
        Me.grpDebugging.PerformLayout()
        Me.grpKeyboard.ResumeLayout(False)
        Me.grpKeyboard.PerformLayout()
        CType(Me.chtButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chtButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chtButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chtButton4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chtButton5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDBT0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDBT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDBT2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDBT3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDBT4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUBT0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUBT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUBT2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUBT3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUBT4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCALW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHIDDebounceWindow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
