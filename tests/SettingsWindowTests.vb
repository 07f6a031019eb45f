Imports System.Reflection
Imports QUARORIX

''' <summary>
''' The settings window's jobs, through frmSettings as the program opens it (the main window's
''' Settings button, My.Forms' default instance), against the pad's stand-in. Each test closes the
''' window it opened and puts the pad's factory settings back.
''' </summary>
Public Class SettingsWindowTests

    Private Shared ReadOnly Property frmMain As frmMain
        Get
            Return QUARORIX.My.MyProject.Forms.frmMain
        End Get
    End Property

    Private Shared ReadOnly Property frmSettings As frmSettings
        Get
            Return QUARORIX.My.MyProject.Forms.frmSettings
        End Get
    End Property

    ''' <summary>
    ''' Connects the main window to the stand-in unless it is connected already, and leaves the
    ''' connection open.
    ''' </summary>
    Private Shared Sub Connect()
        MainWindowTests.Connect()
        ' The main window's own settings timer would take the settings window's GSET reply.
        UiThread.WaitFor(Function() frmMain.tmrGetSettings.Enabled = False, 5)
    End Sub

    ''' <summary>
    ''' The reply's parse lets other work run as it moves the progress bar, so it has ended only
    ''' when the last line the stand-in sends (CHT1) has filled its box.
    ''' </summary>
    Private Shared Function SettingsRead() As Boolean
        Return frmSettings.txtMODL.Text <> "" AndAlso frmSettings.cboTTLIn2.Text <> "" _
            AndAlso frmSettings.tmrInitialGetSettings.Enabled = False AndAlso frmSettings.tmrGetSettings.Enabled = False
    End Function

    Private Shared Sub OpenSettings()
        Connect()
        UiThread.Run(Sub() frmMain.ToolStripButtonSettings.PerformClick())
        Assert.True(UiThread.WaitFor(AddressOf SettingsRead))
    End Sub

    Private Shared Sub GetSettings()
        UiThread.Run(Sub() frmSettings.cmdGetSettingsFromQUARORIX.PerformClick())
        Assert.True(UiThread.WaitFor(AddressOf SettingsRead))
    End Sub

    ''' <summary>
    ''' Runs the factory settings on the pad and reads them back, so the program's globals match
    ''' the pad again, then closes the window.
    ''' </summary>
    Private Shared Sub CloseSettings()
        UiThread.Run(Sub() frmSettings.cmdResetToFactoryDefaults.PerformClick())
        GetSettings()
        UiThread.Run(Sub() frmSettings.Close())
    End Sub

    ''' <summary>
    ''' A control of the settings window by its name. My.Forms keeps its default instances per
    ''' thread, so the window is reached on the UI thread alone.
    ''' </summary>
    Private Shared Function SettingsControl(ByVal strName As String) As Control
        Return frmSettings.Controls.Find(strName, True)(0)
    End Function

    ''' <summary>
    ''' Presses button n+1's force switch with the mouse, as the window's MouseDown handlers expect.
    ''' </summary>
    Private Shared Function Weigh(ByVal intChannel As Integer) As Integer
        UiThread.Run(
            Sub()
                SettingsControl("txtWEG" & intChannel).Text = ""
                GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(SettingsControl("swiButton" & intChannel), New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
            End Sub)
        Assert.True(UiThread.WaitFor(Function() SettingsControl("txtWEG" & intChannel).Text <> "", 5))
        Return UiThread.Run(Function() CInt(SettingsControl("txtWEG" & intChannel).Text))
    End Function

    Private Shared Function ClickFor(ByVal strButton As String, ByVal strReply As String) As String
        UiThread.Run(
            Sub()
                SettingsControl(strReply).Text = ""
                CType(SettingsControl(strButton), Button).PerformClick()
            End Sub)
        Assert.True(UiThread.WaitFor(Function() SettingsControl(strReply).Text <> "", 5))
        Return UiThread.Run(Function() SettingsControl(strReply).Text)
    End Function

    <Fact>
    Public Sub J13_OpeningAndGetSettingsFillTheWindowFromThePad()
        OpenSettings()
        Try
            UiThread.Run(
                Sub()
                    Assert.Equal("QUARORIX-5", frmSettings.txtMODL.Text)
                    Assert.Equal("230400", frmSettings.txtSerialSpeed.Text)
                    Assert.True(frmSettings.chkChannel5Installed.Checked)
                    Assert.Equal(20D, frmSettings.numDBT0.Value)
                    Assert.Equal("5", frmSettings.cboCHB4.Text)
                    Assert.Equal("b", frmSettings.cboTTLIn2.Text)
                    Assert.True(frmSettings.cmdSendSettingsToQUARORIX.Enabled)
                    frmSettings.numDBT0.Value = 99
                    frmSettings.cboCHB4.Text = "z"
                    QUARORIX.Module1.intProgressPercentageLastVal = 0
                End Sub)
            GetSettings()
            UiThread.Run(
                Sub()
                    Assert.Equal(20D, frmSettings.numDBT0.Value)
                    Assert.Equal("5", frmSettings.cboCHB4.Text)
                    ' The bar went up to its end as the reply's lines were read.
                    Assert.Equal(100, QUARORIX.Module1.intProgressPercentageLastVal)
                End Sub)
        Finally
            CloseSettings()
        End Try
    End Sub

    <Fact>
    Public Sub J14_ChangedSettingsSentComeBackAndCheckSavesThemOnThisPC()
        OpenSettings()
        Try
            UiThread.Run(
                Sub()
                    frmSettings.chkSTRC.Checked = False
                    frmSettings.chkHIDC.Checked = True
                    frmSettings.numDBT1.Value = 35
                    frmSettings.numHIDDebounceWindow.Value = 75
                    frmSettings.cboCHB1.Text = "q"
                    frmSettings.cboTTLIn2.Text = "7"
                    frmSettings.cmdSendSettingsToQUARORIX.PerformClick()
                End Sub)
            GetSettings()
            UiThread.Run(
                Sub()
                    Assert.False(frmSettings.chkSTRC.Checked)
                    Assert.True(frmSettings.chkHIDC.Checked)
                    Assert.Equal(35D, frmSettings.numDBT1.Value)
                    Assert.Equal(75D, frmSettings.numHIDDebounceWindow.Value)
                    Assert.Equal("q", frmSettings.cboCHB1.Text)
                    Assert.Equal("7", frmSettings.cboTTLIn2.Text)
                    ' Ctrl+Shift+Alt+D shows the box; lines typed into it end in LF alone here.
                    frmSettings.grpAllSettings.Visible = True
                    frmSettings.txtSendAllSettings.Text = ""
                    frmSettings.cmdSendAllSettings.PerformClick()
                    ' The last line is sent without a line break after it too.
                    frmSettings.txtSendAllSettings.Text = "DBT2" & vbLf & "45"
                    frmSettings.cmdSendAllSettings.PerformClick()
                    frmSettings.grpAllSettings.Visible = False
                End Sub)
            ' Reading the settings again moves the bar on its percentage scale once more.
            GetSettings()
            UiThread.Run(
                Sub()
                    Assert.Equal(45D, frmSettings.numDBT2.Value)
                    frmSettings.cmdTest.Visible = True
                    frmSettings.cmdTest.PerformClick()
                    frmSettings.cmdTest.Visible = False
                End Sub)
            Dim xmlConfig As New Xml.XmlDocument()
            xmlConfig.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
            Assert.Equal("0035", xmlConfig.SelectSingleNode("/configuration/appSettings/add[@key='DBT1']/@value").Value)
            Assert.Equal(PadStandIn.strPort, xmlConfig.SelectSingleNode("/configuration/appSettings/add[@key='JALROTECSerialPort']/@value").Value)
        Finally
            CloseSettings()
        End Try
    End Sub

    <Fact>
    Public Sub J15_TareCalibrateAndWeighButtons1And2()
        OpenSettings()
        Try
            Dim strCAL0, strCAL1 As String
            UiThread.Run(
                Sub()
                    strCAL0 = frmSettings.txtCAL0.Text
                    strCAL1 = frmSettings.txtCAL1.Text
                End Sub)
            PadStandIn.Send("press 1 500 6000")
            PadStandIn.Send("press 2 1200 6000")
            Threading.Thread.Sleep(1700)
            Assert.InRange(Weigh(0), 495, 505)
            Assert.Equal(FormatNumber(UiThread.Run(Function() CInt(frmSettings.txtWEG0.Text)) * 0.00980665, 4), UiThread.Run(Function() frmSettings.txtWEG0N.Text))
            Assert.InRange(Weigh(1), 1195, 1205)
            ' Tared under their loads, the buttons read nothing.
            Assert.InRange(CInt(ClickFor("Button8", "txtWEG0")), 0, 5)
            Assert.InRange(CInt(ClickFor("cmdTAR1", "txtWEG1")), 0, 5)
            Threading.Thread.Sleep(3000)
            ClickFor("Button8", "txtWEG0")
            ClickFor("cmdTAR1", "txtWEG1")
            ' Calibrated under 250 g as the 100 g calibration weight, they read 100 g under it.
            PadStandIn.Send("press 1 250 6000")
            PadStandIn.Send("press 2 250 6000")
            Threading.Thread.Sleep(1700)
            UiThread.Run(Sub() frmSettings.GroupBox3.Visible = True)
            Assert.NotEqual(strCAL0, ClickFor("Button7", "txtCAL0"))
            Assert.NotEqual(strCAL1, ClickFor("cmdCAL1", "txtCAL1"))
            UiThread.Run(Sub() frmSettings.GroupBox3.Visible = False)
            Assert.InRange(Weigh(0), 98, 102)
            Assert.InRange(Weigh(1), 98, 102)
        Finally
            CloseSettings()
        End Try
    End Sub

    <Fact>
    Public Sub J16_PowerOnDefaultsSaveLoadAndFactoryReset()
        OpenSettings()
        Try
            UiThread.Run(
                Sub()
                    frmSettings.numDBT4.Value = 55
                    frmSettings.chkTIHC.Checked = True
                    frmSettings.cmdSendSettingsToQUARORIX.PerformClick()
                    frmSettings.cmdSaveAsPowerOnDefaults.PerformClick()
                    frmSettings.cmdResetToFactoryDefaults.PerformClick()
                End Sub)
            GetSettings()
            UiThread.Run(
                Sub()
                    Assert.Equal(20D, frmSettings.numDBT4.Value)
                    Assert.False(frmSettings.chkTIHC.Checked)
                    frmSettings.cmdLoadPowerOnDefaults.PerformClick()
                End Sub)
            GetSettings()
            UiThread.Run(
                Sub()
                    Assert.Equal(55D, frmSettings.numDBT4.Value)
                    Assert.True(frmSettings.chkTIHC.Checked)
                    ' The factory settings become the power-on defaults again.
                    frmSettings.cmdResetToFactoryDefaults.PerformClick()
                    frmSettings.cmdSaveAsPowerOnDefaults.PerformClick()
                End Sub)
        Finally
            CloseSettings()
        End Try
    End Sub

    ''' <summary>
    ''' The GSET reply's parse (frmSettings.GetSettings.vb) in a window of its own, not shown.
    ''' </summary>
    <Fact>
    Public Sub SettingsParse_FillsEachControlAndGlobalFromItsLine()
        Dim intDownThresholds() As Integer = CType(QUARORIX.Module1.intButtonDownThresholds.Clone(), Integer())
        Dim intUpThresholds() As Integer = CType(QUARORIX.Module1.intButtonUpThresholds.Clone(), Integer())
        Dim frmParse As frmSettings = UiThread.Run(Function() New frmSettings())
        Try
            UiThread.Run(
                Sub()
                    frmParse.cboCHB4.Text = "k"
                    frmParse.chkLEDC.Checked = True
                    QUARORIX.Module1.strGetSettings = Join({"MODL=A=B", "", "DICH=101", "DBT3=42", "UBT4=7", "TAR1=81234",
                        "CAL2=2222", "SERC=1", "TTLC=1", "LEDC=0", "KDEB=33", "CHB0=4", "CHB1=29", "CHB2=30", "CHB3=39",
                        "CHB4=40", "CHT0=38", "CHT1=5", "STOP"}, vbCrLf) & vbCrLf
                    QUARORIX.Module1.strBufferCompleteData = "STOP"
                    QUARORIX.Module1.strLastCommandSent = "GSET"
                    QUARORIX.Module1.booGSETSTOPReceived = True
                    ' One tick, in the same turn, so no other command sent meanwhile can take the reply.
                    GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmParse.tmrGetSettings, New Object() {EventArgs.Empty})
                    Assert.False(QUARORIX.Module1.booGSETSTOPReceived)
                    ' The value is all that follows the first "=".
                    Assert.Equal("A=B", frmParse.txtMODL.Text)
                    ' A short DICH leaves the channels it does not reach not installed.
                    Assert.Equal({True, False, True, False, False}, {frmParse.chkChannel1Installed.Checked,
                        frmParse.chkChannel2Installed.Checked, frmParse.chkChannel3Installed.Checked,
                        frmParse.chkChannel4Installed.Checked, frmParse.chkChannel5Installed.Checked})
                    Assert.True(QUARORIX.Module1.booChannel3Installed)
                    ' Channel n's thresholds go to element n + 1.
                    Assert.Equal(42D, frmParse.numDBT3.Value)
                    Assert.Equal(42, QUARORIX.Module1.intButtonDownThresholds(4))
                    Assert.Equal(7, QUARORIX.Module1.intButtonUpThresholds(5))
                    Assert.Equal(81234, QUARORIX.Module1.intTarWeight1)
                    Assert.Equal(2222, QUARORIX.Module1.intCalWeight2)
                    Assert.True(frmParse.chkSERC.Checked)
                    Assert.True(frmParse.chkTTLO.Checked)
                    Assert.False(frmParse.chkLEDC.Checked)
                    Assert.Equal(33D, frmParse.numHIDDebounceWindow.Value)
                    ' Key codes: 4 to 29 are "a" to "z", 30 to 38 are "1" to "9", 39 is "0", and any
                    ' other leaves the box as it was.
                    Assert.Equal({"a", "z", "1", "0", "k", "9", "b"}, {frmParse.cboCHB0.Text, frmParse.cboCHB1.Text,
                        frmParse.cboCHB2.Text, frmParse.cboCHB3.Text, frmParse.cboCHB4.Text, frmParse.cboTTLIn1.Text,
                        frmParse.cboTTLIn2.Text})
                End Sub)
        Finally
            UiThread.Run(
                Sub()
                    frmParse.Dispose()
                    QUARORIX.Module1.intButtonDownThresholds = intDownThresholds
                    QUARORIX.Module1.intButtonUpThresholds = intUpThresholds
                End Sub)
        End Try
    End Sub

    ''' <summary>
    ''' What Make Running Settings sends for each kind of setting, as the pad keeps it, and what
    ''' Check stores on this PC.
    ''' </summary>
    <Fact>
    Public Sub SendAndCheck_FlagsAreDigitsKeysAreCodesAndStoredValuesHaveFourDigits()
        OpenSettings()
        Try
            UiThread.Run(
                Sub()
                    frmSettings.chkSERC.Checked = True
                    frmSettings.chkLEDC.Checked = False
                    frmSettings.numDBT3.Value = 0
                    frmSettings.cboCHB0.Text = "a"
                    frmSettings.cboCHB1.Text = "z"
                    frmSettings.cboCHB2.Text = "1"
                    frmSettings.cboCHB3.Text = "9"
                    frmSettings.cboCHB4.Text = "0"
                    ' An empty box is no key.
                    frmSettings.cboTTLIn1.Text = ""
                    frmSettings.cmdSendSettingsToQUARORIX.PerformClick()
                End Sub)
            GetSettings()
            Dim strDump As String = UiThread.Run(Function() QUARORIX.Module1.strGetSettings)
            For Each strLine As String In {"SERC=1", "LEDC=0", "DBT3=0", "CHB0=4", "CHB1=29", "CHB2=30", "CHB3=38", "CHB4=39", "CHT0=0"}
                Assert.Contains(strLine & vbCrLf, strDump)
            Next
            UiThread.Run(
                Sub()
                    frmSettings.cboCHB0.Text = ""
                    frmSettings.cmdTest.Visible = True
                    frmSettings.cmdTest.PerformClick()
                    frmSettings.cmdTest.Visible = False
                End Sub)
            Dim xmlConfig As New Xml.XmlDocument()
            xmlConfig.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
            For Each strSetting As String In {"SERC=0001", "DBT3=0000", "CALW=0100", "CHB0=0000", "CHB1=0029", "CHB4=0039", "TAR0=" & UiThread.Run(Function() frmSettings.txtTAR0.Text)}
                Assert.Equal(strSetting.Substring(5), xmlConfig.SelectSingleNode("/configuration/appSettings/add[@key='" & strSetting.Substring(0, 4) & "']/@value").Value)
            Next
        Finally
            CloseSettings()
        End Try
    End Sub

    <Fact>
    Public Sub Settings_OpenedWhileNotConnected_SaysSoAndKeepsTheWindowDisabled()
        Dim booConnected As Boolean = UiThread.Run(Function() QUARORIX.Module1.booCOMPortOrJALROTECConnected)
        UiThread.Run(Sub() frmMain.Show())
        Try
            UiThread.Run(Sub() QUARORIX.Module1.booCOMPortOrJALROTECConnected = False)
            Dim intShown As Integer = UiThread.lstMessages.Count
            UiThread.Run(Sub() frmMain.ToolStripButtonSettings.PerformClick())
            Assert.True(UiThread.WaitFor(Function() UiThread.lstMessages.Count > intShown, 5))
            Assert.Contains("as not connected to the QUARORIX", UiThread.MessagesShown())
            UiThread.Run(
                Sub()
                    Assert.False(frmSettings.cmdGetSettingsFromQUARORIX.Enabled)
                    Assert.False(frmSettings.cmdSendSettingsToQUARORIX.Enabled)
                    Assert.Equal("", frmSettings.txtMODL.Text)
                End Sub)
        Finally
            UiThread.Run(
                Sub()
                    frmSettings.Close()
                    QUARORIX.Module1.booCOMPortOrJALROTECConnected = booConnected
                End Sub)
        End Try
    End Sub

End Class
