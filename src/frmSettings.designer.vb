Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.swiButton1 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.swiButton2 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.swiButton3 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.swiButton4 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.swiButton0 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.cmdCAL1 = New System.Windows.Forms.Button()
        Me.cmdTAR1 = New System.Windows.Forms.Button()
        Me.numDBT0 = New System.Windows.Forms.NumericUpDown()
        Me.numUBT0 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.numUBT1 = New System.Windows.Forms.NumericUpDown()
        Me.numDBT1 = New System.Windows.Forms.NumericUpDown()
        Me.numUBT2 = New System.Windows.Forms.NumericUpDown()
        Me.numDBT2 = New System.Windows.Forms.NumericUpDown()
        Me.numUBT4 = New System.Windows.Forms.NumericUpDown()
        Me.numDBT4 = New System.Windows.Forms.NumericUpDown()
        Me.numUBT3 = New System.Windows.Forms.NumericUpDown()
        Me.numDBT3 = New System.Windows.Forms.NumericUpDown()
        Me.chkSERC = New System.Windows.Forms.CheckBox()
        Me.chkHIDC = New System.Windows.Forms.CheckBox()
        Me.cboCHB0 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboCHB1 = New System.Windows.Forms.ComboBox()
        Me.cboCHB2 = New System.Windows.Forms.ComboBox()
        Me.cboCHB3 = New System.Windows.Forms.ComboBox()
        Me.cboCHB4 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.numCALW = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmdLoadPowerOnDefaults = New System.Windows.Forms.Button()
        Me.cmdSaveAsPowerOnDefaults = New System.Windows.Forms.Button()
        Me.cmdResetToFactoryDefaults = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.chkTTLO = New System.Windows.Forms.CheckBox()
        Me.tmrGetSettings = New System.Windows.Forms.Timer(Me.components)
        Me.cmdGetSettingsFromQUARORIX = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMODL = New System.Windows.Forms.TextBox()
        Me.txtFIRM = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTAR0 = New System.Windows.Forms.TextBox()
        Me.txtCAL0 = New System.Windows.Forms.TextBox()
        Me.txtCAL1 = New System.Windows.Forms.TextBox()
        Me.txtTAR1 = New System.Windows.Forms.TextBox()
        Me.txtCAL2 = New System.Windows.Forms.TextBox()
        Me.txtTAR2 = New System.Windows.Forms.TextBox()
        Me.txtCAL3 = New System.Windows.Forms.TextBox()
        Me.txtTAR3 = New System.Windows.Forms.TextBox()
        Me.txtCAL4 = New System.Windows.Forms.TextBox()
        Me.txtTAR4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtWEG0 = New System.Windows.Forms.TextBox()
        Me.txtWEG1 = New System.Windows.Forms.TextBox()
        Me.txtWEG2 = New System.Windows.Forms.TextBox()
        Me.txtWEG3 = New System.Windows.Forms.TextBox()
        Me.txtWEG4 = New System.Windows.Forms.TextBox()
        Me.cmdTest = New System.Windows.Forms.Button()
        Me.cmdSendSettingsToQUARORIX = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatusBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatusUpdate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.prgProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.numHIDDebounceWindow = New System.Windows.Forms.NumericUpDown()
        Me.chkSTRC = New System.Windows.Forms.CheckBox()
        Me.chkLEDC = New System.Windows.Forms.CheckBox()
        Me.chkTIHC = New System.Windows.Forms.CheckBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.cboTTLIn1 = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cboTTLIn2 = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSerialSpeed = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtWEG4N = New System.Windows.Forms.TextBox()
        Me.txtWEG3N = New System.Windows.Forms.TextBox()
        Me.txtWEG2N = New System.Windows.Forms.TextBox()
        Me.txtWEG1N = New System.Windows.Forms.TextBox()
        Me.txtWEG0N = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkChannel5Installed = New System.Windows.Forms.CheckBox()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me.chkChannel4Installed = New System.Windows.Forms.CheckBox()
        Me.chkChannel3Installed = New System.Windows.Forms.CheckBox()
        Me.chkChannel2Installed = New System.Windows.Forms.CheckBox()
        Me.chkChannel1Installed = New System.Windows.Forms.CheckBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtCALcal4 = New System.Windows.Forms.TextBox()
        Me.txtCALcal3 = New System.Windows.Forms.TextBox()
        Me.txtCALcal2 = New System.Windows.Forms.TextBox()
        Me.txtCALcal1 = New System.Windows.Forms.TextBox()
        Me.txtCALcal0 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtSF4 = New System.Windows.Forms.TextBox()
        Me.txtSF3 = New System.Windows.Forms.TextBox()
        Me.txtSF2 = New System.Windows.Forms.TextBox()
        Me.txtSF1 = New System.Windows.Forms.TextBox()
        Me.txtSF0 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.tmrInitialGetSettings = New System.Windows.Forms.Timer(Me.components)
        Me.Label49 = New System.Windows.Forms.Label()
        Me.tmrHideProgressBar = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtSendAllSettings = New System.Windows.Forms.TextBox()
        Me.cmdSendAllSettings = New System.Windows.Forms.Button()
        Me.grpAllSettings = New System.Windows.Forms.GroupBox()
        Me.grpSendAllSettings = New System.Windows.Forms.Label()
        Me.txtRRPExamplePadSettings = New System.Windows.Forms.TextBox()
        CType(Me.swiButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swiButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swiButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swiButton4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swiButton0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDBT0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUBT0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUBT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDBT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUBT2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDBT2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUBT4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDBT4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUBT3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDBT3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCALW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numHIDDebounceWindow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.grpAllSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(515, 306)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(37, 13)
        Me.Label71.TabIndex = 199
        Me.Label71.Text = "Grams"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(544, 109)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(37, 13)
        Me.Label72.TabIndex = 198
        Me.Label72.Text = "Grams"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(484, 133)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(61, 13)
        Me.Label60.TabIndex = 176
        Me.Label60.Text = "BUTTON 5"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(397, 133)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(61, 13)
        Me.Label59.TabIndex = 175
        Me.Label59.Text = "BUTTON 4"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(307, 126)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(61, 26)
        Me.Label58.TabIndex = 174
        Me.Label58.Text = "BUTTON 3"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(219, 133)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(61, 13)
        Me.Label57.TabIndex = 173
        Me.Label57.Text = "BUTTON 2"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(134, 133)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(61, 13)
        Me.Label56.TabIndex = 172
        Me.Label56.Text = "BUTTON 1"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'swiButton1
        '
        Me.swiButton1.InteractionMode = NationalInstruments.UI.BooleanInteractionMode.SwitchUntilReleased
        Me.swiButton1.Location = New System.Drawing.Point(211, 187)
        Me.swiButton1.Name = "swiButton1"
        Me.swiButton1.Size = New System.Drawing.Size(83, 87)
        Me.swiButton1.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton1.TabIndex = 166
        '
        'swiButton2
        '
        Me.swiButton2.InteractionMode = NationalInstruments.UI.BooleanInteractionMode.SwitchUntilReleased
        Me.swiButton2.Location = New System.Drawing.Point(298, 187)
        Me.swiButton2.Name = "swiButton2"
        Me.swiButton2.Size = New System.Drawing.Size(83, 87)
        Me.swiButton2.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton2.TabIndex = 165
        '
        'swiButton3
        '
        Me.swiButton3.InteractionMode = NationalInstruments.UI.BooleanInteractionMode.SwitchUntilReleased
        Me.swiButton3.Location = New System.Drawing.Point(385, 187)
        Me.swiButton3.Name = "swiButton3"
        Me.swiButton3.Size = New System.Drawing.Size(83, 87)
        Me.swiButton3.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton3.TabIndex = 164
        '
        'swiButton4
        '
        Me.swiButton4.InteractionMode = NationalInstruments.UI.BooleanInteractionMode.SwitchUntilReleased
        Me.swiButton4.Location = New System.Drawing.Point(471, 187)
        Me.swiButton4.Name = "swiButton4"
        Me.swiButton4.Size = New System.Drawing.Size(83, 87)
        Me.swiButton4.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton4.TabIndex = 163
        '
        'swiButton0
        '
        Me.swiButton0.CaptionPosition = NationalInstruments.UI.CaptionPosition.Bottom
        Me.swiButton0.InteractionMode = NationalInstruments.UI.BooleanInteractionMode.SwitchUntilReleased
        Me.swiButton0.Location = New System.Drawing.Point(123, 187)
        Me.swiButton0.Name = "swiButton0"
        Me.swiButton0.Size = New System.Drawing.Size(83, 87)
        Me.swiButton0.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton0.TabIndex = 162
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(309, 353)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 36)
        Me.Button1.TabIndex = 203
        Me.Button1.Text = "Zero / Re-Tare"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(310, 38)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 23)
        Me.Button2.TabIndex = 204
        Me.Button2.Text = "Cal"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(401, 38)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.TabIndex = 210
        Me.Button3.Text = "Cal"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(400, 353)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 36)
        Me.Button4.TabIndex = 209
        Me.Button4.Text = "Zero / Re-Tare"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(488, 38)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 23)
        Me.Button5.TabIndex = 216
        Me.Button5.Text = "Cal"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(487, 353)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(56, 36)
        Me.Button6.TabIndex = 215
        Me.Button6.Text = "Zero / Re-Tare"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(138, 38)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(56, 23)
        Me.Button7.TabIndex = 222
        Me.Button7.Text = "Cal"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(137, 353)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(56, 36)
        Me.Button8.TabIndex = 221
        Me.Button8.Text = "Zero / Re-Tare"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'cmdCAL1
        '
        Me.cmdCAL1.Location = New System.Drawing.Point(224, 38)
        Me.cmdCAL1.Name = "cmdCAL1"
        Me.cmdCAL1.Size = New System.Drawing.Size(56, 23)
        Me.cmdCAL1.TabIndex = 228
        Me.cmdCAL1.Text = "Cal"
        Me.cmdCAL1.UseVisualStyleBackColor = True
        '
        'cmdTAR1
        '
        Me.cmdTAR1.Location = New System.Drawing.Point(223, 353)
        Me.cmdTAR1.Name = "cmdTAR1"
        Me.cmdTAR1.Size = New System.Drawing.Size(56, 36)
        Me.cmdTAR1.TabIndex = 227
        Me.cmdTAR1.Text = "Zero / Re-Tare"
        Me.cmdTAR1.UseVisualStyleBackColor = True
        '
        'numDBT0
        '
        Me.numDBT0.Location = New System.Drawing.Point(159, 106)
        Me.numDBT0.Name = "numDBT0"
        Me.numDBT0.Size = New System.Drawing.Size(70, 20)
        Me.numDBT0.TabIndex = 229
        Me.numDBT0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numUBT0
        '
        Me.numUBT0.Location = New System.Drawing.Point(130, 306)
        Me.numUBT0.Name = "numUBT0"
        Me.numUBT0.Size = New System.Drawing.Size(70, 20)
        Me.numUBT0.TabIndex = 230
        Me.numUBT0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 306)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 13)
        Me.Label10.TabIndex = 233
        Me.Label10.Text = "Up Button Threshold"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(34, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 13)
        Me.Label11.TabIndex = 232
        Me.Label11.Text = "Down Button Threshold"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numUBT1
        '
        Me.numUBT1.Location = New System.Drawing.Point(209, 306)
        Me.numUBT1.Name = "numUBT1"
        Me.numUBT1.Size = New System.Drawing.Size(67, 20)
        Me.numUBT1.TabIndex = 235
        Me.numUBT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numDBT1
        '
        Me.numDBT1.Location = New System.Drawing.Point(238, 106)
        Me.numDBT1.Name = "numDBT1"
        Me.numDBT1.Size = New System.Drawing.Size(67, 20)
        Me.numDBT1.TabIndex = 234
        Me.numDBT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numUBT2
        '
        Me.numUBT2.Location = New System.Drawing.Point(285, 306)
        Me.numUBT2.Name = "numUBT2"
        Me.numUBT2.Size = New System.Drawing.Size(67, 20)
        Me.numUBT2.TabIndex = 237
        Me.numUBT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numDBT2
        '
        Me.numDBT2.Location = New System.Drawing.Point(314, 106)
        Me.numDBT2.Name = "numDBT2"
        Me.numDBT2.Size = New System.Drawing.Size(67, 20)
        Me.numDBT2.TabIndex = 236
        Me.numDBT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numUBT4
        '
        Me.numUBT4.Location = New System.Drawing.Point(437, 307)
        Me.numUBT4.Name = "numUBT4"
        Me.numUBT4.Size = New System.Drawing.Size(67, 20)
        Me.numUBT4.TabIndex = 241
        Me.numUBT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numDBT4
        '
        Me.numDBT4.Location = New System.Drawing.Point(466, 107)
        Me.numDBT4.Name = "numDBT4"
        Me.numDBT4.Size = New System.Drawing.Size(67, 20)
        Me.numDBT4.TabIndex = 240
        Me.numDBT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numUBT3
        '
        Me.numUBT3.Location = New System.Drawing.Point(361, 306)
        Me.numUBT3.Name = "numUBT3"
        Me.numUBT3.Size = New System.Drawing.Size(67, 20)
        Me.numUBT3.TabIndex = 239
        Me.numUBT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numDBT3
        '
        Me.numDBT3.Location = New System.Drawing.Point(390, 106)
        Me.numDBT3.Name = "numDBT3"
        Me.numDBT3.Size = New System.Drawing.Size(67, 20)
        Me.numDBT3.TabIndex = 238
        Me.numDBT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkSERC
        '
        Me.chkSERC.AutoSize = True
        Me.chkSERC.Location = New System.Drawing.Point(12, 57)
        Me.chkSERC.Name = "chkSERC"
        Me.chkSERC.Size = New System.Drawing.Size(310, 17)
        Me.chkSERC.TabIndex = 263
        Me.chkSERC.Text = "Serial streaming of button weights when a treshold reached?"
        Me.chkSERC.UseVisualStyleBackColor = True
        '
        'chkHIDC
        '
        Me.chkHIDC.AutoSize = True
        Me.chkHIDC.Location = New System.Drawing.Point(13, 231)
        Me.chkHIDC.Name = "chkHIDC"
        Me.chkHIDC.Size = New System.Drawing.Size(251, 17)
        Me.chkHIDC.TabIndex = 264
        Me.chkHIDC.Text = "HID keyboard output thresholds for each button"
        Me.chkHIDC.UseVisualStyleBackColor = True
        '
        'cboCHB0
        '
        Me.cboCHB0.FormattingEnabled = True
        Me.cboCHB0.Location = New System.Drawing.Point(164, 315)
        Me.cboCHB0.Name = "cboCHB0"
        Me.cboCHB0.Size = New System.Drawing.Size(70, 21)
        Me.cboCHB0.TabIndex = 265
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(104, 318)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 13)
        Me.Label23.TabIndex = 266
        Me.Label23.Text = "Key to type"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCHB1
        '
        Me.cboCHB1.FormattingEnabled = True
        Me.cboCHB1.Location = New System.Drawing.Point(243, 315)
        Me.cboCHB1.Name = "cboCHB1"
        Me.cboCHB1.Size = New System.Drawing.Size(67, 21)
        Me.cboCHB1.TabIndex = 273
        '
        'cboCHB2
        '
        Me.cboCHB2.FormattingEnabled = True
        Me.cboCHB2.Location = New System.Drawing.Point(319, 315)
        Me.cboCHB2.Name = "cboCHB2"
        Me.cboCHB2.Size = New System.Drawing.Size(67, 21)
        Me.cboCHB2.TabIndex = 274
        '
        'cboCHB3
        '
        Me.cboCHB3.FormattingEnabled = True
        Me.cboCHB3.Location = New System.Drawing.Point(395, 315)
        Me.cboCHB3.Name = "cboCHB3"
        Me.cboCHB3.Size = New System.Drawing.Size(67, 21)
        Me.cboCHB3.TabIndex = 275
        '
        'cboCHB4
        '
        Me.cboCHB4.FormattingEnabled = True
        Me.cboCHB4.Location = New System.Drawing.Point(471, 315)
        Me.cboCHB4.Name = "cboCHB4"
        Me.cboCHB4.Size = New System.Drawing.Size(67, 21)
        Me.cboCHB4.TabIndex = 276
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(7, 9)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(666, 18)
        Me.Label27.TabIndex = 278
        Me.Label27.Text = "This settings page lets your zero, or re-tare, each button. You can also alter th" & _
    "e keystrokes sent when a button reaches an activation force."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(563, 246)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(37, 13)
        Me.Label30.TabIndex = 284
        Me.Label30.Text = "Grams"
        '
        'numCALW
        '
        Me.numCALW.Location = New System.Drawing.Point(482, 244)
        Me.numCALW.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numCALW.Name = "numCALW"
        Me.numCALW.Size = New System.Drawing.Size(70, 20)
        Me.numCALW.TabIndex = 283
        Me.numCALW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(23, 246)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(420, 18)
        Me.Label31.TabIndex = 282
        Me.Label31.Text = "What is the weight of the calibration weight you are using to calibrate buttons?"
        '
        'cmdLoadPowerOnDefaults
        '
        Me.cmdLoadPowerOnDefaults.Location = New System.Drawing.Point(1023, 680)
        Me.cmdLoadPowerOnDefaults.Name = "cmdLoadPowerOnDefaults"
        Me.cmdLoadPowerOnDefaults.Size = New System.Drawing.Size(153, 23)
        Me.cmdLoadPowerOnDefaults.TabIndex = 288
        Me.cmdLoadPowerOnDefaults.Text = "Load Power-on Defaults"
        Me.cmdLoadPowerOnDefaults.UseVisualStyleBackColor = True
        '
        'cmdSaveAsPowerOnDefaults
        '
        Me.cmdSaveAsPowerOnDefaults.Location = New System.Drawing.Point(1187, 680)
        Me.cmdSaveAsPowerOnDefaults.Name = "cmdSaveAsPowerOnDefaults"
        Me.cmdSaveAsPowerOnDefaults.Size = New System.Drawing.Size(153, 23)
        Me.cmdSaveAsPowerOnDefaults.TabIndex = 289
        Me.cmdSaveAsPowerOnDefaults.Text = "Save As Power-on Defaults"
        Me.cmdSaveAsPowerOnDefaults.UseVisualStyleBackColor = True
        '
        'cmdResetToFactoryDefaults
        '
        Me.cmdResetToFactoryDefaults.Location = New System.Drawing.Point(685, 651)
        Me.cmdResetToFactoryDefaults.Name = "cmdResetToFactoryDefaults"
        Me.cmdResetToFactoryDefaults.Size = New System.Drawing.Size(153, 23)
        Me.cmdResetToFactoryDefaults.TabIndex = 290
        Me.cmdResetToFactoryDefaults.Text = "Reset to Factory Defaults"
        Me.cmdResetToFactoryDefaults.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.ForeColor = System.Drawing.Color.Red
        Me.Label40.Location = New System.Drawing.Point(863, 651)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(131, 18)
        Me.Label40.TabIndex = 304
        Me.Label40.Text = "Old control off form below"
        Me.Label40.Visible = False
        '
        'chkTTLO
        '
        Me.chkTTLO.AutoSize = True
        Me.chkTTLO.Location = New System.Drawing.Point(13, 172)
        Me.chkTTLO.Name = "chkTTLO"
        Me.chkTTLO.Size = New System.Drawing.Size(306, 17)
        Me.chkTTLO.TabIndex = 305
        Me.chkTTLO.Text = "TTL outputs for each button based on activation thresholds"
        Me.chkTTLO.UseVisualStyleBackColor = True
        '
        'cmdGetSettingsFromQUARORIX
        '
        Me.cmdGetSettingsFromQUARORIX.Location = New System.Drawing.Point(1023, 651)
        Me.cmdGetSettingsFromQUARORIX.Name = "cmdGetSettingsFromQUARORIX"
        Me.cmdGetSettingsFromQUARORIX.Size = New System.Drawing.Size(153, 23)
        Me.cmdGetSettingsFromQUARORIX.TabIndex = 306
        Me.cmdGetSettingsFromQUARORIX.Text = "Get Running Settings"
        Me.cmdGetSettingsFromQUARORIX.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(2, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 18)
        Me.Label3.TabIndex = 309
        Me.Label3.Text = "Model"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(215, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 18)
        Me.Label4.TabIndex = 310
        Me.Label4.Text = "Firmware version"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMODL
        '
        Me.txtMODL.BackColor = System.Drawing.SystemColors.Window
        Me.txtMODL.Location = New System.Drawing.Point(48, 28)
        Me.txtMODL.Name = "txtMODL"
        Me.txtMODL.ReadOnly = True
        Me.txtMODL.Size = New System.Drawing.Size(139, 20)
        Me.txtMODL.TabIndex = 311
        Me.txtMODL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFIRM
        '
        Me.txtFIRM.BackColor = System.Drawing.SystemColors.Window
        Me.txtFIRM.Location = New System.Drawing.Point(308, 28)
        Me.txtFIRM.Name = "txtFIRM"
        Me.txtFIRM.ReadOnly = True
        Me.txtFIRM.Size = New System.Drawing.Size(114, 20)
        Me.txtFIRM.TabIndex = 312
        Me.txtFIRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(19, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 30)
        Me.Label5.TabIndex = 313
        Me.Label5.Text = "Tare weight" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(raw from sensor)"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(19, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 34)
        Me.Label6.TabIndex = 314
        Me.Label6.Text = "Calibration weight" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(raw from sensor)"
        '
        'txtTAR0
        '
        Me.txtTAR0.BackColor = System.Drawing.SystemColors.Window
        Me.txtTAR0.Location = New System.Drawing.Point(130, 66)
        Me.txtTAR0.Name = "txtTAR0"
        Me.txtTAR0.ReadOnly = True
        Me.txtTAR0.Size = New System.Drawing.Size(70, 20)
        Me.txtTAR0.TabIndex = 315
        Me.txtTAR0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCAL0
        '
        Me.txtCAL0.BackColor = System.Drawing.SystemColors.Window
        Me.txtCAL0.Location = New System.Drawing.Point(130, 76)
        Me.txtCAL0.Name = "txtCAL0"
        Me.txtCAL0.ReadOnly = True
        Me.txtCAL0.Size = New System.Drawing.Size(70, 20)
        Me.txtCAL0.TabIndex = 316
        Me.txtCAL0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCAL1
        '
        Me.txtCAL1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCAL1.Location = New System.Drawing.Point(217, 76)
        Me.txtCAL1.Name = "txtCAL1"
        Me.txtCAL1.ReadOnly = True
        Me.txtCAL1.Size = New System.Drawing.Size(70, 20)
        Me.txtCAL1.TabIndex = 318
        Me.txtCAL1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTAR1
        '
        Me.txtTAR1.BackColor = System.Drawing.SystemColors.Window
        Me.txtTAR1.Location = New System.Drawing.Point(217, 66)
        Me.txtTAR1.Name = "txtTAR1"
        Me.txtTAR1.ReadOnly = True
        Me.txtTAR1.Size = New System.Drawing.Size(70, 20)
        Me.txtTAR1.TabIndex = 317
        Me.txtTAR1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCAL2
        '
        Me.txtCAL2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCAL2.Location = New System.Drawing.Point(304, 76)
        Me.txtCAL2.Name = "txtCAL2"
        Me.txtCAL2.ReadOnly = True
        Me.txtCAL2.Size = New System.Drawing.Size(70, 20)
        Me.txtCAL2.TabIndex = 320
        Me.txtCAL2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTAR2
        '
        Me.txtTAR2.BackColor = System.Drawing.SystemColors.Window
        Me.txtTAR2.Location = New System.Drawing.Point(304, 66)
        Me.txtTAR2.Name = "txtTAR2"
        Me.txtTAR2.ReadOnly = True
        Me.txtTAR2.Size = New System.Drawing.Size(70, 20)
        Me.txtTAR2.TabIndex = 319
        Me.txtTAR2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCAL3
        '
        Me.txtCAL3.BackColor = System.Drawing.SystemColors.Window
        Me.txtCAL3.Location = New System.Drawing.Point(395, 76)
        Me.txtCAL3.Name = "txtCAL3"
        Me.txtCAL3.ReadOnly = True
        Me.txtCAL3.Size = New System.Drawing.Size(70, 20)
        Me.txtCAL3.TabIndex = 322
        Me.txtCAL3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTAR3
        '
        Me.txtTAR3.BackColor = System.Drawing.SystemColors.Window
        Me.txtTAR3.Location = New System.Drawing.Point(395, 66)
        Me.txtTAR3.Name = "txtTAR3"
        Me.txtTAR3.ReadOnly = True
        Me.txtTAR3.Size = New System.Drawing.Size(70, 20)
        Me.txtTAR3.TabIndex = 321
        Me.txtTAR3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCAL4
        '
        Me.txtCAL4.BackColor = System.Drawing.SystemColors.Window
        Me.txtCAL4.Location = New System.Drawing.Point(483, 76)
        Me.txtCAL4.Name = "txtCAL4"
        Me.txtCAL4.ReadOnly = True
        Me.txtCAL4.Size = New System.Drawing.Size(70, 20)
        Me.txtCAL4.TabIndex = 324
        Me.txtCAL4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTAR4
        '
        Me.txtTAR4.BackColor = System.Drawing.SystemColors.Window
        Me.txtTAR4.Location = New System.Drawing.Point(483, 66)
        Me.txtTAR4.Name = "txtTAR4"
        Me.txtTAR4.ReadOnly = True
        Me.txtTAR4.Size = New System.Drawing.Size(70, 20)
        Me.txtTAR4.TabIndex = 323
        Me.txtTAR4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(130, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 26)
        Me.Label7.TabIndex = 325
        Me.Label7.Text = "BUTTON 1"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(217, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 26)
        Me.Label8.TabIndex = 326
        Me.Label8.Text = "BUTTON 2"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(304, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 26)
        Me.Label24.TabIndex = 327
        Me.Label24.Text = "BUTTON 3"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(395, 23)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(70, 26)
        Me.Label41.TabIndex = 328
        Me.Label41.Text = "BUTTON 4"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(483, 23)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(70, 26)
        Me.Label42.TabIndex = 329
        Me.Label42.Text = "BUTTON 5"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(468, 288)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(70, 26)
        Me.Label43.TabIndex = 334
        Me.Label43.Text = "BUTTON 5"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(392, 288)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(70, 26)
        Me.Label44.TabIndex = 333
        Me.Label44.Text = "BUTTON 4"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(316, 288)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(70, 26)
        Me.Label45.TabIndex = 332
        Me.Label45.Text = "BUTTON 3"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(240, 288)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(70, 26)
        Me.Label46.TabIndex = 331
        Me.Label46.Text = "BUTTON 2"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(164, 288)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(70, 26)
        Me.Label47.TabIndex = 330
        Me.Label47.Text = "BUTTON 1"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWEG0
        '
        Me.txtWEG0.BackColor = System.Drawing.SystemColors.Window
        Me.txtWEG0.Location = New System.Drawing.Point(137, 288)
        Me.txtWEG0.Name = "txtWEG0"
        Me.txtWEG0.ReadOnly = True
        Me.txtWEG0.Size = New System.Drawing.Size(56, 20)
        Me.txtWEG0.TabIndex = 335
        Me.txtWEG0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWEG1
        '
        Me.txtWEG1.BackColor = System.Drawing.SystemColors.Window
        Me.txtWEG1.Location = New System.Drawing.Point(223, 288)
        Me.txtWEG1.Name = "txtWEG1"
        Me.txtWEG1.ReadOnly = True
        Me.txtWEG1.Size = New System.Drawing.Size(56, 20)
        Me.txtWEG1.TabIndex = 336
        Me.txtWEG1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWEG2
        '
        Me.txtWEG2.BackColor = System.Drawing.SystemColors.Window
        Me.txtWEG2.Location = New System.Drawing.Point(309, 288)
        Me.txtWEG2.Name = "txtWEG2"
        Me.txtWEG2.ReadOnly = True
        Me.txtWEG2.Size = New System.Drawing.Size(56, 20)
        Me.txtWEG2.TabIndex = 337
        Me.txtWEG2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWEG3
        '
        Me.txtWEG3.BackColor = System.Drawing.SystemColors.Window
        Me.txtWEG3.Location = New System.Drawing.Point(400, 288)
        Me.txtWEG3.Name = "txtWEG3"
        Me.txtWEG3.ReadOnly = True
        Me.txtWEG3.Size = New System.Drawing.Size(56, 20)
        Me.txtWEG3.TabIndex = 338
        Me.txtWEG3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWEG4
        '
        Me.txtWEG4.BackColor = System.Drawing.SystemColors.Window
        Me.txtWEG4.Location = New System.Drawing.Point(487, 287)
        Me.txtWEG4.Name = "txtWEG4"
        Me.txtWEG4.ReadOnly = True
        Me.txtWEG4.Size = New System.Drawing.Size(56, 20)
        Me.txtWEG4.TabIndex = 339
        Me.txtWEG4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdTest
        '
        Me.cmdTest.Location = New System.Drawing.Point(685, 680)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(153, 23)
        Me.cmdTest.TabIndex = 341
        Me.cmdTest.Text = "Save to XML Confg File"
        Me.cmdTest.UseVisualStyleBackColor = True
        Me.cmdTest.Visible = False
        '
        'cmdSendSettingsToQUARORIX
        '
        Me.cmdSendSettingsToQUARORIX.Location = New System.Drawing.Point(1187, 651)
        Me.cmdSendSettingsToQUARORIX.Name = "cmdSendSettingsToQUARORIX"
        Me.cmdSendSettingsToQUARORIX.Size = New System.Drawing.Size(153, 23)
        Me.cmdSendSettingsToQUARORIX.TabIndex = 342
        Me.cmdSendSettingsToQUARORIX.Text = "Make Running Settings"
        Me.cmdSendSettingsToQUARORIX.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusBar, Me.lblStatusUpdate, Me.prgProgressBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 707)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1350, 22)
        Me.StatusStrip1.TabIndex = 344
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
        Me.lblStatusUpdate.Size = New System.Drawing.Size(250, 17)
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
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(10, 265)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(443, 18)
        Me.Label48.TabIndex = 345
        Me.Label48.Text = "Keystroke to hold down when button force activation point reached"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.numHIDDebounceWindow)
        Me.GroupBox1.Controls.Add(Me.chkSTRC)
        Me.GroupBox1.Controls.Add(Me.chkLEDC)
        Me.GroupBox1.Controls.Add(Me.chkTIHC)
        Me.GroupBox1.Controls.Add(Me.Label63)
        Me.GroupBox1.Controls.Add(Me.cboTTLIn1)
        Me.GroupBox1.Controls.Add(Me.Label52)
        Me.GroupBox1.Controls.Add(Me.cboTTLIn2)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.Label62)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label72)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.chkSERC)
        Me.GroupBox1.Controls.Add(Me.chkHIDC)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.cboCHB0)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.cboCHB1)
        Me.GroupBox1.Controls.Add(Me.cboCHB2)
        Me.GroupBox1.Controls.Add(Me.cboCHB3)
        Me.GroupBox1.Controls.Add(Me.cboCHB4)
        Me.GroupBox1.Controls.Add(Me.chkTTLO)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.numDBT0)
        Me.GroupBox1.Controls.Add(Me.numDBT1)
        Me.GroupBox1.Controls.Add(Me.numDBT2)
        Me.GroupBox1.Controls.Add(Me.numDBT3)
        Me.GroupBox1.Controls.Add(Me.numDBT4)
        Me.GroupBox1.Location = New System.Drawing.Point(685, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(655, 505)
        Me.GroupBox1.TabIndex = 346
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Currently running and power-on settings you can change"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(297, 231)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(166, 18)
        Me.Label1.TabIndex = 586
        Me.Label1.Text = "Keystroke debounce window"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numHIDDebounceWindow
        '
        Me.numHIDDebounceWindow.Location = New System.Drawing.Point(466, 231)
        Me.numHIDDebounceWindow.Name = "numHIDDebounceWindow"
        Me.numHIDDebounceWindow.Size = New System.Drawing.Size(70, 20)
        Me.numHIDDebounceWindow.TabIndex = 585
        Me.numHIDDebounceWindow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkSTRC
        '
        Me.chkSTRC.AutoSize = True
        Me.chkSTRC.Location = New System.Drawing.Point(13, 27)
        Me.chkSTRC.Name = "chkSTRC"
        Me.chkSTRC.Size = New System.Drawing.Size(297, 17)
        Me.chkSTRC.TabIndex = 359
        Me.chkSTRC.Text = "Constantly stream serial data regardless of thresholds set?"
        Me.chkSTRC.UseVisualStyleBackColor = True
        '
        'chkLEDC
        '
        Me.chkLEDC.AutoSize = True
        Me.chkLEDC.Location = New System.Drawing.Point(13, 201)
        Me.chkLEDC.Name = "chkLEDC"
        Me.chkLEDC.Size = New System.Drawing.Size(333, 17)
        Me.chkLEDC.TabIndex = 358
        Me.chkLEDC.Text = "Individual LED indicators on when a button threshold is reached?"
        Me.chkLEDC.UseVisualStyleBackColor = True
        '
        'chkTIHC
        '
        Me.chkTIHC.AutoSize = True
        Me.chkTIHC.Location = New System.Drawing.Point(13, 362)
        Me.chkTIHC.Name = "chkTIHC"
        Me.chkTIHC.Size = New System.Drawing.Size(258, 17)
        Me.chkTIHC.TabIndex = 357
        Me.chkTIHC.Text = "HID keyboard output for each TTL In event mark"
        Me.chkTIHC.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(10, 387)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(443, 18)
        Me.Label63.TabIndex = 356
        Me.Label63.Text = "Keystroke to hold down when there is an event mark on TTL In 1 or 2"
        '
        'cboTTLIn1
        '
        Me.cboTTLIn1.FormattingEnabled = True
        Me.cboTTLIn1.Location = New System.Drawing.Point(164, 432)
        Me.cboTTLIn1.Name = "cboTTLIn1"
        Me.cboTTLIn1.Size = New System.Drawing.Size(70, 21)
        Me.cboTTLIn1.TabIndex = 351
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(104, 435)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(60, 13)
        Me.Label52.TabIndex = 352
        Me.Label52.Text = "Key to type"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboTTLIn2
        '
        Me.cboTTLIn2.FormattingEnabled = True
        Me.cboTTLIn2.Location = New System.Drawing.Point(243, 432)
        Me.cboTTLIn2.Name = "cboTTLIn2"
        Me.cboTTLIn2.Size = New System.Drawing.Size(67, 21)
        Me.cboTTLIn2.TabIndex = 353
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(240, 405)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(70, 26)
        Me.Label55.TabIndex = 355
        Me.Label55.Text = "TTL IN 2"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(164, 405)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(70, 26)
        Me.Label62.TabIndex = 354
        Me.Label62.Text = "TTL IN 1"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(460, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 26)
        Me.Label9.TabIndex = 350
        Me.Label9.Text = "BUTTON 5"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(384, 77)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 26)
        Me.Label12.TabIndex = 349
        Me.Label12.Text = "BUTTON 4"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(308, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 26)
        Me.Label13.TabIndex = 348
        Me.Label13.Text = "BUTTON 3"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(232, 77)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 26)
        Me.Label14.TabIndex = 347
        Me.Label14.Text = "BUTTON 2"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(156, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 26)
        Me.Label15.TabIndex = 346
        Me.Label15.Text = "BUTTON 1"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(427, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 18)
        Me.Label2.TabIndex = 588
        Me.Label2.Text = "Confirmed Serial Speed"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSerialSpeed
        '
        Me.txtSerialSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerialSpeed.Location = New System.Drawing.Point(579, 28)
        Me.txtSerialSpeed.Name = "txtSerialSpeed"
        Me.txtSerialSpeed.ReadOnly = True
        Me.txtSerialSpeed.Size = New System.Drawing.Size(70, 20)
        Me.txtSerialSpeed.TabIndex = 587
        Me.txtSerialSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.grpAllSettings)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txtWEG4N)
        Me.GroupBox2.Controls.Add(Me.txtWEG3N)
        Me.GroupBox2.Controls.Add(Me.txtWEG2N)
        Me.GroupBox2.Controls.Add(Me.txtWEG1N)
        Me.GroupBox2.Controls.Add(Me.txtWEG0N)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.chkChannel5Installed)
        Me.GroupBox2.Controls.Add(Me.lblUnits)
        Me.GroupBox2.Controls.Add(Me.chkChannel4Installed)
        Me.GroupBox2.Controls.Add(Me.chkChannel3Installed)
        Me.GroupBox2.Controls.Add(Me.chkChannel2Installed)
        Me.GroupBox2.Controls.Add(Me.chkChannel1Installed)
        Me.GroupBox2.Controls.Add(Me.txtWEG4)
        Me.GroupBox2.Controls.Add(Me.txtWEG3)
        Me.GroupBox2.Controls.Add(Me.txtWEG2)
        Me.GroupBox2.Controls.Add(Me.txtWEG1)
        Me.GroupBox2.Controls.Add(Me.txtWEG0)
        Me.GroupBox2.Controls.Add(Me.cmdTAR1)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.Label58)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.Label56)
        Me.GroupBox2.Controls.Add(Me.swiButton1)
        Me.GroupBox2.Controls.Add(Me.swiButton2)
        Me.GroupBox2.Controls.Add(Me.swiButton3)
        Me.GroupBox2.Controls.Add(Me.swiButton4)
        Me.GroupBox2.Controls.Add(Me.swiButton0)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 115)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(663, 590)
        Me.GroupBox2.TabIndex = 347
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Installed load cells, current forces && choose to zero / re-tare if required"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 19)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(666, 84)
        Me.Label26.TabIndex = 352
        Me.Label26.Text = resources.GetString("Label26.Text")
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(43, 199)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(79, 65)
        Me.Label25.TabIndex = 596
        Me.Label25.Text = "Press on-screen button to read current force"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(554, 317)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 20)
        Me.Label22.TabIndex = 595
        Me.Label22.Text = "Newtons (N)"
        '
        'txtWEG4N
        '
        Me.txtWEG4N.BackColor = System.Drawing.SystemColors.Window
        Me.txtWEG4N.Location = New System.Drawing.Point(487, 313)
        Me.txtWEG4N.Name = "txtWEG4N"
        Me.txtWEG4N.ReadOnly = True
        Me.txtWEG4N.Size = New System.Drawing.Size(56, 20)
        Me.txtWEG4N.TabIndex = 594
        Me.txtWEG4N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWEG3N
        '
        Me.txtWEG3N.BackColor = System.Drawing.SystemColors.Window
        Me.txtWEG3N.Location = New System.Drawing.Point(400, 314)
        Me.txtWEG3N.Name = "txtWEG3N"
        Me.txtWEG3N.ReadOnly = True
        Me.txtWEG3N.Size = New System.Drawing.Size(56, 20)
        Me.txtWEG3N.TabIndex = 593
        Me.txtWEG3N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWEG2N
        '
        Me.txtWEG2N.BackColor = System.Drawing.SystemColors.Window
        Me.txtWEG2N.Location = New System.Drawing.Point(309, 314)
        Me.txtWEG2N.Name = "txtWEG2N"
        Me.txtWEG2N.ReadOnly = True
        Me.txtWEG2N.Size = New System.Drawing.Size(56, 20)
        Me.txtWEG2N.TabIndex = 592
        Me.txtWEG2N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWEG1N
        '
        Me.txtWEG1N.BackColor = System.Drawing.SystemColors.Window
        Me.txtWEG1N.Location = New System.Drawing.Point(223, 314)
        Me.txtWEG1N.Name = "txtWEG1N"
        Me.txtWEG1N.ReadOnly = True
        Me.txtWEG1N.Size = New System.Drawing.Size(56, 20)
        Me.txtWEG1N.TabIndex = 591
        Me.txtWEG1N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWEG0N
        '
        Me.txtWEG0N.BackColor = System.Drawing.SystemColors.Window
        Me.txtWEG0N.Location = New System.Drawing.Point(137, 314)
        Me.txtWEG0N.Name = "txtWEG0N"
        Me.txtWEG0N.ReadOnly = True
        Me.txtWEG0N.Size = New System.Drawing.Size(56, 20)
        Me.txtWEG0N.TabIndex = 590
        Me.txtWEG0N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(46, 291)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 18)
        Me.Label21.TabIndex = 589
        Me.Label21.Text = "Current Force"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkChannel5Installed
        '
        Me.chkChannel5Installed.AutoSize = True
        Me.chkChannel5Installed.Location = New System.Drawing.Point(485, 156)
        Me.chkChannel5Installed.Name = "chkChannel5Installed"
        Me.chkChannel5Installed.Size = New System.Drawing.Size(65, 17)
        Me.chkChannel5Installed.TabIndex = 587
        Me.chkChannel5Installed.Text = "Installed"
        Me.chkChannel5Installed.UseVisualStyleBackColor = True
        '
        'lblUnits
        '
        Me.lblUnits.Location = New System.Drawing.Point(554, 290)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(71, 20)
        Me.lblUnits.TabIndex = 362
        Me.lblUnits.Text = "Grams (g)"
        '
        'chkChannel4Installed
        '
        Me.chkChannel4Installed.AutoSize = True
        Me.chkChannel4Installed.Location = New System.Drawing.Point(399, 156)
        Me.chkChannel4Installed.Name = "chkChannel4Installed"
        Me.chkChannel4Installed.Size = New System.Drawing.Size(65, 17)
        Me.chkChannel4Installed.TabIndex = 586
        Me.chkChannel4Installed.Text = "Installed"
        Me.chkChannel4Installed.UseVisualStyleBackColor = True
        '
        'chkChannel3Installed
        '
        Me.chkChannel3Installed.AutoSize = True
        Me.chkChannel3Installed.Location = New System.Drawing.Point(308, 156)
        Me.chkChannel3Installed.Name = "chkChannel3Installed"
        Me.chkChannel3Installed.Size = New System.Drawing.Size(65, 17)
        Me.chkChannel3Installed.TabIndex = 585
        Me.chkChannel3Installed.Text = "Installed"
        Me.chkChannel3Installed.UseVisualStyleBackColor = True
        '
        'chkChannel2Installed
        '
        Me.chkChannel2Installed.AutoSize = True
        Me.chkChannel2Installed.Location = New System.Drawing.Point(220, 156)
        Me.chkChannel2Installed.Name = "chkChannel2Installed"
        Me.chkChannel2Installed.Size = New System.Drawing.Size(65, 17)
        Me.chkChannel2Installed.TabIndex = 584
        Me.chkChannel2Installed.Text = "Installed"
        Me.chkChannel2Installed.UseVisualStyleBackColor = True
        '
        'chkChannel1Installed
        '
        Me.chkChannel1Installed.AutoSize = True
        Me.chkChannel1Installed.Location = New System.Drawing.Point(135, 156)
        Me.chkChannel1Installed.Name = "chkChannel1Installed"
        Me.chkChannel1Installed.Size = New System.Drawing.Size(65, 17)
        Me.chkChannel1Installed.TabIndex = 583
        Me.chkChannel1Installed.Text = "Installed"
        Me.chkChannel1Installed.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(559, 165)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(71, 20)
        Me.Label61.TabIndex = 361
        Me.Label61.Text = "Grams"
        '
        'txtCALcal4
        '
        Me.txtCALcal4.BackColor = System.Drawing.SystemColors.Window
        Me.txtCALcal4.Location = New System.Drawing.Point(483, 165)
        Me.txtCALcal4.Name = "txtCALcal4"
        Me.txtCALcal4.ReadOnly = True
        Me.txtCALcal4.Size = New System.Drawing.Size(70, 20)
        Me.txtCALcal4.TabIndex = 357
        Me.txtCALcal4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCALcal3
        '
        Me.txtCALcal3.BackColor = System.Drawing.SystemColors.Window
        Me.txtCALcal3.Location = New System.Drawing.Point(395, 165)
        Me.txtCALcal3.Name = "txtCALcal3"
        Me.txtCALcal3.ReadOnly = True
        Me.txtCALcal3.Size = New System.Drawing.Size(70, 20)
        Me.txtCALcal3.TabIndex = 355
        Me.txtCALcal3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCALcal2
        '
        Me.txtCALcal2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCALcal2.Location = New System.Drawing.Point(304, 165)
        Me.txtCALcal2.Name = "txtCALcal2"
        Me.txtCALcal2.ReadOnly = True
        Me.txtCALcal2.Size = New System.Drawing.Size(70, 20)
        Me.txtCALcal2.TabIndex = 353
        Me.txtCALcal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCALcal1
        '
        Me.txtCALcal1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCALcal1.Location = New System.Drawing.Point(217, 165)
        Me.txtCALcal1.Name = "txtCALcal1"
        Me.txtCALcal1.ReadOnly = True
        Me.txtCALcal1.Size = New System.Drawing.Size(70, 20)
        Me.txtCALcal1.TabIndex = 351
        Me.txtCALcal1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCALcal0
        '
        Me.txtCALcal0.BackColor = System.Drawing.SystemColors.Window
        Me.txtCALcal0.Location = New System.Drawing.Point(130, 165)
        Me.txtCALcal0.Name = "txtCALcal0"
        Me.txtCALcal0.ReadOnly = True
        Me.txtCALcal0.Size = New System.Drawing.Size(70, 20)
        Me.txtCALcal0.TabIndex = 349
        Me.txtCALcal0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(19, 165)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(154, 55)
        Me.Label51.TabIndex = 347
        Me.Label51.Text = "Calibration weight" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(calculated) =" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CAL - TAR) " & _
    "* Scaling Factor"
        '
        'txtSF4
        '
        Me.txtSF4.BackColor = System.Drawing.SystemColors.Window
        Me.txtSF4.Location = New System.Drawing.Point(483, 109)
        Me.txtSF4.Name = "txtSF4"
        Me.txtSF4.ReadOnly = True
        Me.txtSF4.Size = New System.Drawing.Size(70, 20)
        Me.txtSF4.TabIndex = 345
        Me.txtSF4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSF3
        '
        Me.txtSF3.BackColor = System.Drawing.SystemColors.Window
        Me.txtSF3.Location = New System.Drawing.Point(395, 109)
        Me.txtSF3.Name = "txtSF3"
        Me.txtSF3.ReadOnly = True
        Me.txtSF3.Size = New System.Drawing.Size(70, 20)
        Me.txtSF3.TabIndex = 344
        Me.txtSF3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSF2
        '
        Me.txtSF2.BackColor = System.Drawing.SystemColors.Window
        Me.txtSF2.Location = New System.Drawing.Point(304, 109)
        Me.txtSF2.Name = "txtSF2"
        Me.txtSF2.ReadOnly = True
        Me.txtSF2.Size = New System.Drawing.Size(70, 20)
        Me.txtSF2.TabIndex = 343
        Me.txtSF2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSF1
        '
        Me.txtSF1.BackColor = System.Drawing.SystemColors.Window
        Me.txtSF1.Location = New System.Drawing.Point(217, 109)
        Me.txtSF1.Name = "txtSF1"
        Me.txtSF1.ReadOnly = True
        Me.txtSF1.Size = New System.Drawing.Size(70, 20)
        Me.txtSF1.TabIndex = 342
        Me.txtSF1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSF0
        '
        Me.txtSF0.BackColor = System.Drawing.SystemColors.Window
        Me.txtSF0.Location = New System.Drawing.Point(130, 109)
        Me.txtSF0.Name = "txtSF0"
        Me.txtSF0.ReadOnly = True
        Me.txtSF0.Size = New System.Drawing.Size(70, 20)
        Me.txtSF0.TabIndex = 341
        Me.txtSF0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(19, 109)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(116, 32)
        Me.Label50.TabIndex = 340
        Me.Label50.Text = "Scaling factor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(calculated)"
        '
        'tmrInitialGetSettings
        '
        Me.tmrInitialGetSettings.Enabled = True
        Me.tmrInitialGetSettings.Interval = 1000
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(682, 9)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(658, 102)
        Me.Label49.TabIndex = 348
        Me.Label49.Text = resources.GetString("Label49.Text")
        '
        'tmrHideProgressBar
        '
        Me.tmrHideProgressBar.Interval = 2000
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.Label61)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.cmdCAL1)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtCALcal4)
        Me.GroupBox3.Controls.Add(Me.txtCAL0)
        Me.GroupBox3.Controls.Add(Me.txtCAL1)
        Me.GroupBox3.Controls.Add(Me.txtCALcal3)
        Me.GroupBox3.Controls.Add(Me.txtCAL2)
        Me.GroupBox3.Controls.Add(Me.txtCALcal2)
        Me.GroupBox3.Controls.Add(Me.txtCAL3)
        Me.GroupBox3.Controls.Add(Me.txtCALcal1)
        Me.GroupBox3.Controls.Add(Me.txtCAL4)
        Me.GroupBox3.Controls.Add(Me.Label71)
        Me.GroupBox3.Controls.Add(Me.txtCALcal0)
        Me.GroupBox3.Controls.Add(Me.Label50)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.txtSF0)
        Me.GroupBox3.Controls.Add(Me.txtSF4)
        Me.GroupBox3.Controls.Add(Me.txtSF1)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.numCALW)
        Me.GroupBox3.Controls.Add(Me.txtSF3)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.txtSF2)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.numUBT4)
        Me.GroupBox3.Controls.Add(Me.numUBT3)
        Me.GroupBox3.Controls.Add(Me.numUBT2)
        Me.GroupBox3.Controls.Add(Me.numUBT1)
        Me.GroupBox3.Controls.Add(Me.numUBT0)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 878)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(663, 391)
        Me.GroupBox3.TabIndex = 349
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Old stuff no longer used"
        Me.GroupBox3.Visible = False
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(434, 277)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 26)
        Me.Label16.TabIndex = 366
        Me.Label16.Text = "BUTTON 5"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(358, 277)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 26)
        Me.Label17.TabIndex = 365
        Me.Label17.Text = "BUTTON 4"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(282, 277)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 26)
        Me.Label18.TabIndex = 364
        Me.Label18.Text = "BUTTON 3"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(206, 277)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 26)
        Me.Label19.TabIndex = 363
        Me.Label19.Text = "BUTTON 2"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(130, 277)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 26)
        Me.Label20.TabIndex = 362
        Me.Label20.Text = "BUTTON 1"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.txtTAR0)
        Me.GroupBox4.Controls.Add(Me.txtTAR1)
        Me.GroupBox4.Controls.Add(Me.txtTAR2)
        Me.GroupBox4.Controls.Add(Me.txtTAR3)
        Me.GroupBox4.Controls.Add(Me.txtTAR4)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 728)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(663, 144)
        Me.GroupBox4.TabIndex = 350
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Internal use only"
        Me.GroupBox4.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.txtSerialSpeed)
        Me.GroupBox5.Controls.Add(Me.txtMODL)
        Me.GroupBox5.Controls.Add(Me.txtFIRM)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 34)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(663, 66)
        Me.GroupBox5.TabIndex = 351
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "QUARORIX Model, Firmware version && Serial speed"
        '
        'txtSendAllSettings
        '
        Me.txtSendAllSettings.Location = New System.Drawing.Point(12, 19)
        Me.txtSendAllSettings.Multiline = True
        Me.txtSendAllSettings.Name = "txtSendAllSettings"
        Me.txtSendAllSettings.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSendAllSettings.Size = New System.Drawing.Size(308, 279)
        Me.txtSendAllSettings.TabIndex = 352
        Me.txtSendAllSettings.Text = "RCS0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6950" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "7418" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "50" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "7418" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "7898" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "7898" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "8887" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "200" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "8887" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "11759" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "500" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "11759" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "16367" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1000" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "16367" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "35225" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3045" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmdSendAllSettings
        '
        Me.cmdSendAllSettings.Location = New System.Drawing.Point(338, 19)
        Me.cmdSendAllSettings.Name = "cmdSendAllSettings"
        Me.cmdSendAllSettings.Size = New System.Drawing.Size(153, 23)
        Me.cmdSendAllSettings.TabIndex = 353
        Me.cmdSendAllSettings.Text = "Send All Settings"
        Me.cmdSendAllSettings.UseVisualStyleBackColor = True
        '
        'grpAllSettings
        '
        Me.grpAllSettings.Controls.Add(Me.txtSendAllSettings)
        Me.grpAllSettings.Controls.Add(Me.cmdSendAllSettings)
        Me.grpAllSettings.Controls.Add(Me.grpSendAllSettings)
        Me.grpAllSettings.Location = New System.Drawing.Point(9, 280)
        Me.grpAllSettings.Name = "grpAllSettings"
        Me.grpAllSettings.Size = New System.Drawing.Size(640, 304)
        Me.grpAllSettings.TabIndex = 354
        Me.grpAllSettings.TabStop = False
        Me.grpAllSettings.Text = "Internal use only - Used for configuring a blank/virgin QUARORIX"
        Me.grpAllSettings.Visible = False
        '
        'grpSendAllSettings
        '
        Me.grpSendAllSettings.Location = New System.Drawing.Point(335, 65)
        Me.grpSendAllSettings.Name = "grpSendAllSettings"
        Me.grpSendAllSettings.Size = New System.Drawing.Size(292, 270)
        Me.grpSendAllSettings.TabIndex = 354
        Me.grpSendAllSettings.Text = resources.GetString("grpSendAllSettings.Text")
        Me.grpSendAllSettings.Visible = False
        '
        'txtRRPExamplePadSettings
        '
        Me.txtRRPExamplePadSettings.Location = New System.Drawing.Point(686, 728)
        Me.txtRRPExamplePadSettings.Multiline = True
        Me.txtRRPExamplePadSettings.Name = "txtRRPExamplePadSettings"
        Me.txtRRPExamplePadSettings.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRRPExamplePadSettings.Size = New System.Drawing.Size(308, 279)
        Me.txtRRPExamplePadSettings.TabIndex = 355
        Me.txtRRPExamplePadSettings.Text = resources.GetString("txtRRPExamplePadSettings.Text")
        Me.txtRRPExamplePadSettings.Visible = False
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.txtRRPExamplePadSettings)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdSendSettingsToQUARORIX)
        Me.Controls.Add(Me.cmdTest)
        Me.Controls.Add(Me.cmdGetSettingsFromQUARORIX)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.cmdResetToFactoryDefaults)
        Me.Controls.Add(Me.cmdSaveAsPowerOnDefaults)
        Me.Controls.Add(Me.cmdLoadPowerOnDefaults)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(35, 1700)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Configuration & Running Settings"
        CType(Me.swiButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swiButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swiButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swiButton4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swiButton0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDBT0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUBT0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUBT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDBT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUBT2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDBT2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUBT4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDBT4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUBT3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDBT3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCALW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numHIDDebounceWindow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.grpAllSettings.ResumeLayout(False)
        Me.grpAllSettings.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
