Imports System.Configuration

''' <summary>
''' Globals shared by every window, and the helpers they all call: the serial command writer, the
''' pause, the debug log, the force decoder and the settings store.
''' </summary>
Module Module1

#Region "Variables"
    'record files
    Public strRecordPSLFilename As String
    Public strShortPSLFilename As String
    Public strRecordPSLCSVFilename As String
    Public strShortPSLCSVFilename As String
    Public strRecordRAWFilename As String
    Public strShortRAWFilename As String
    Public booPSLFileRecording As Boolean
    Public booPSLFileStopped As Boolean
    Public booPSLFileChoosen As Boolean
    Public booPSLCSVFileChoosen As Boolean
    Public booRAWFileRecording As Boolean
    Public booRAWFileStopped As Boolean
    Public booRAWFileChoosen As Boolean
    Public booMaxLineCountReached As Boolean

    'serial link
    Public strBufferCompleteData As String = ""
    Public strLastCommandSent As String = ""
    Public strGetSettings As String = ""
    Public strCOMPort As String
    Public strBaudRate As String
    Public intSerialSendDelay As Integer = 50
    ''' <summary>
    ''' Interval in ms of the settings timers while they wait for a reply. A Timer refuses 0.
    ''' </summary>
    Public intSerialScanSpeed As Integer = 250
    Public booCOMPortOrJALROTECConnected As Boolean
    Public booAliveAndCommandMode As Boolean
    Public booGSETSTOPReceived As Boolean
    Public booSettingsDatareceived As Boolean
    Public booCopyGSETtoClipboard As Boolean
    Public booSentFromTerminal As Boolean

    'unit settings
    Public strModel As String
    Public strFirmwareVersion As String
    Public intSerialSpeed As Integer
    Public intHIDDebounceWindow As Integer
    Public intButtonDownThreshold As Integer
    ''' <summary>
    ''' Indexed 1 to 5 by button number; index 0 is not used.
    ''' </summary>
    Public intButtonDownThresholds(5) As Integer
    Public intButtonUpThresholds(5) As Integer
    Public intTarWeight0 As Integer
    Public intTarWeight1 As Integer
    Public intTarWeight2 As Integer
    Public intTarWeight3 As Integer
    Public intTarWeight4 As Integer
    Public intCalWeight0 As Integer
    Public intCalWeight1 As Integer
    Public intCalWeight2 As Integer
    Public intCalWeight3 As Integer
    Public intCalWeight4 As Integer
    Public booChannel1Installed As Boolean
    Public booChannel2Installed As Boolean
    Public booChannel3Installed As Boolean
    Public booChannel4Installed As Boolean
    Public booChannel5Installed As Boolean

    'force stream
    Public strBase71B1 As String
    Public strBase71B2 As String
    Public strBase71B3 As String
    Public strBase71B4 As String
    Public strBase71B5 As String
    Public intBase10B1 As Integer
    Public intBase10B2 As Integer
    Public intBase10B3 As Integer
    Public intBase10B4 As Integer
    Public intBase10B5 As Integer
    Public intTTLInStatus As Integer
    Public intRawSampleCounter As Integer

    'views
    Public booGlobalDebug As Boolean
    Public booShowButtonReadouts As Boolean
    Public booShowPressureGraphs As Boolean
    Public booKeyboardHIDPreview As Boolean
    Public strRTFFile As String

    'analysis and time lock
    Public intProgressPercentage As Integer
    Public intProgressPercentageLastVal As Integer
    Public intHighestButtonForceOnAllButtons As Integer
    Public intFirstKeyDownSearchPointer As Integer
    Public intAllKeysUpSearchPointer As Integer
    Public intFirstKeyDownExpGenCol As Integer
    Public intAllKeysUpExpGenCol As Integer
    Public lngHighlightDataSample As Long
    Public lngCurrentFileReadInBytes As Long
    Public lngFileLengthInBytes As Long
    Public colHighlightedLineColor As Color = Color.Yellow

    ''' <summary>
    ''' The 71 digits of the pad's force encoding, lowest first: "0" (48) to "v" (118). None is a
    ''' comma, CR or LF, so a .psl line can hold them.
    ''' </summary>
    Private Const strBase71Digits As String = "0123456789:;<=>?@ABCDEFGHIJKLMNOPQRSTUVWXYZ[\]^_`abcdefghijklmnopqrstuv"
    Private intBase71Values(255) As Integer
#End Region

    ''' <summary>
    ''' Fills the character to digit lookup used by ToWeight. Called once at start.
    ''' </summary>
    Public Sub LoadBase71ConversionArray()
        Dim i As Integer
        For i = 0 To strBase71Digits.Length - 1
            intBase71Values(Asc(strBase71Digits.Chars(i))) = i
        Next
    End Sub

    ''' <summary>
    ''' Converts the pad's base-71 force, most significant digit first, to grams. "10" is 71 and
    ''' "vv" is 5040. A character outside the digits counts as 0.
    ''' </summary>
    Public Function ToWeight(ByVal strBase71 As String) As Integer
        Dim intWeight As Integer = 0
        For Each chrDigit As Char In strBase71
            intWeight = intWeight * 71 + intBase71Values(Asc(chrDigit) And 255)
        Next
        Return intWeight
    End Function

    Public Sub WC(ByVal strCommand)

        ' When no port is connected, the command is dropped without any message or error.
        If booCOMPortOrJALROTECConnected = True Then

            'reset this first so we can be sure to capture new data after command is sent.
            booSettingsDatareceived = False

            strBufferCompleteData = ""

            frmMain.txtSend2.Text = ""

            booSentFromTerminal = True

            ' strCommand is untyped, so CStr turns whatever the caller passed into the text that
            ' is sent.
            strLastCommandSent = CStr(strCommand)

            frmMain.txtSend2.Text = strLastCommandSent

            'CR \r LF \n combinations: \r 0d CR only like PowerSwitch, \n 0a LF only, \r\n 0d0a CR followed by a LF
            'WRITE PORT
            frmMain.WriteCOM("" & strLastCommandSent & vbCrLf)

            ' Every command is followed by a Wait of intSerialSendDelay, so commands sent one
            ' after another are spaced at least that far apart.
            Wait(intSerialSendDelay)

        End If

    End Sub

    ''' <summary>
    ''' Pauses for intMilliseconds while the windows keep handling their events.
    ''' </summary>
    Public Sub Wait(ByVal intMilliseconds As Integer)
        Dim swWait As Stopwatch = Stopwatch.StartNew()
        Do While swWait.ElapsedMilliseconds < intMilliseconds
            Application.DoEvents()
            System.Threading.Thread.Sleep(1)
        Loop
    End Sub

    ''' <summary>
    ''' Adds a line to the debug window when it is open; otherwise the line is dropped.
    ''' </summary>
    Public Sub Debug(ByVal strText As String)
        For Each frmOpen As Form In Application.OpenForms
            If TypeOf frmOpen Is frmDebugWindow Then
                CType(frmOpen, frmDebugWindow).txtDebug.AppendText(strText & vbCrLf)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stores a setting under its name in this PC's copy of the program's settings
    ''' (appSettings in QUARORIX.exe.config beside the program).
    ''' </summary>
    Public Sub SaveConfigSettings(ByVal strName As String, ByVal strValue As String)
        Dim cfgProgram As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        cfgProgram.AppSettings.Settings.Remove(strName)
        cfgProgram.AppSettings.Settings.Add(strName, "" & strValue)
        cfgProgram.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection("appSettings")
    End Sub

    ''' <summary>
    ''' Hands back the memory of what has been let go, before and after large files are loaded.
    ''' </summary>
    Public Sub Free_RAM()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Closes the COM port if it is open and shows the main window as not connected.
    ''' </summary>
    Public Sub ResetCOMPort()
        booCOMPortOrJALROTECConnected = False
        frmMain.tmrButtonStreaming.Enabled = False
        If frmMain.comPort.IsOpen Then
            frmMain.comPort.Close()
        End If
        frmMain.ledConnected.Value = False
        frmMain.ledNotConnected.Value = True
        frmMain.ledTTLin1.Value = False
        frmMain.ledTTLin2.Value = False
        frmMain.ledStreamInactive.Value = True
        frmMain.ledStreamActive.Value = False
        frmMain.ledMode.OnColor = Color.White
        frmMain.ledMode.Value = True
        frmMain.txtMode.Text = "Unknown"
        frmMain.cmdCheckSettings.Text = "&Connect"
    End Sub

End Module
