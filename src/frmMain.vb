' Declares the main form's controls and the instance state behind a serial-port link: a
' SerialPort, three Windows Forms timers, menus, indicator lights, and five numbered buttons that
' each get a switch, a chart, a data text box and their own pressure and count fields, plus a
' group of numbered keys. The private fields below hold text buffers and parse positions,
' per-button press data, running weighing totals and a file reader and writer. These are instance
' members, not locals, so every method of the form reads and writes the same copies. Two functions
' with the Win32 performance-counter names return Stopwatch's timestamp and frequency through
' ByRef arguments, so timing code can fill Ctr1, Ctr2 and Freq from them.
Imports System.Threading
Imports System.IO.Ports
Imports System.IO
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets a method bind to its control with a Handles clause. Assigning a
    ''' different object to such a field detaches those handlers from the old object and attaches
    ''' them to the new one.
    ''' </summary>
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread through the message loop, so its handler
    ''' may update controls directly. A handler that runs long delays every other UI event and the
    ''' next tick as well.
    ''' </summary>
    Friend WithEvents tmrSerialMonitor As System.Windows.Forms.Timer
    ''' <summary>
    ''' Public, so code outside the form can open, write to or close the port. SerialPort raises
    ''' DataReceived on a thread-pool thread, not the UI thread, so a handler for it must go through
    ''' Invoke or BeginInvoke before touching any control declared here. Any field written from that
    ''' handler and read from a timer is reached from two threads.
    ''' </summary>
    Public WithEvents comPort As System.IO.Ports.SerialPort
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetCOMPortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ledNotConnected As NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents ledConnected As NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
    Friend WithEvents lblCOMPort As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCheckSettings As System.Windows.Forms.Button
    ''' <summary>
    ''' These three combo boxes are Public, unlike most controls here, so their selections can be
    ''' read from outside the form.
    ''' </summary>
    Public WithEvents cboCOMSpeed As System.Windows.Forms.ComboBox
    Public WithEvents cboCOMPort As System.Windows.Forms.ComboBox
    Public WithEvents cboPollingRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblLatencyTimer As System.Windows.Forms.Label
    Friend WithEvents lblSerialSpeed As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like tmrSerialMonitor and tmrButtonStreaming, this timer ticks on the UI thread, so the
    ''' three handlers cannot run at the same time unless one of them pumps messages.
    ''' </summary>
    Friend WithEvents tmrOpenCOMPort As System.Windows.Forms.Timer
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HowDoIUseTheBBTKUSBTTLModuleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutHardwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' One switch per button, swiButton1 to swiButton5. They are declared out of numeric order, and
    ''' that order has no effect.
    ''' </summary>
    Friend WithEvents swiButton1 As NationalInstruments.UI.WindowsForms.Switch
    Friend WithEvents swiButton5 As NationalInstruments.UI.WindowsForms.Switch
    Friend WithEvents swiButton4 As NationalInstruments.UI.WindowsForms.Switch
    Friend WithEvents swiButton3 As NationalInstruments.UI.WindowsForms.Switch
    Friend WithEvents swiButton2 As NationalInstruments.UI.WindowsForms.Switch
    ''' <summary>
    ''' The txtD, txtM and txtU boxes come three to each button index from 1 to 5. Their
    ''' declarations are scattered, so find a set by name rather than by position when changing it.
    ''' </summary>
    Friend WithEvents txtD1 As System.Windows.Forms.TextBox
    Friend WithEvents txtM1 As System.Windows.Forms.TextBox
    Friend WithEvents txtU1 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txtU5 As System.Windows.Forms.TextBox
    Friend WithEvents txtM5 As System.Windows.Forms.TextBox
    Friend WithEvents txtD5 As System.Windows.Forms.TextBox
    Friend WithEvents txtU4 As System.Windows.Forms.TextBox
    Friend WithEvents txtM4 As System.Windows.Forms.TextBox
    Friend WithEvents txtD4 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtU2 As System.Windows.Forms.TextBox
    Friend WithEvents txtM2 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2 As System.Windows.Forms.TextBox
    Friend WithEvents txtU3 As System.Windows.Forms.TextBox
    Friend WithEvents txtM3 As System.Windows.Forms.TextBox
    Friend WithEvents txtD3 As System.Windows.Forms.TextBox
    Friend WithEvents txtStreamCutoff As System.Windows.Forms.TextBox
    Friend WithEvents cmdStreamCutoff As System.Windows.Forms.Button
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents ledStreamActive As NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents ledStreamInactive As NationalInstruments.UI.WindowsForms.Led
    ''' <summary>
    ''' Buttons 1 to 5 each have the same set of controls: a data text box, a copy button, a
    ''' data-point label and a chart. Keeping the sets alike means editing all five.
    ''' </summary>
    Friend WithEvents txtButton1Data As System.Windows.Forms.TextBox
    Friend WithEvents cmdButton1Copy As System.Windows.Forms.Button
    Friend WithEvents lblButton1DataPoints As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Chart comes from System.Windows.Forms.DataVisualization, so the project must reference that
    ''' assembly for this form to compile.
    ''' </summary>
    Friend WithEvents chtButton1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents chtButton2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents chtButton3 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents chtButton4 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents chtButton5 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents grpGrphs As System.Windows.Forms.GroupBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents lblButton2DataPoints As System.Windows.Forms.Label
    Friend WithEvents cmdButton2Copy As System.Windows.Forms.Button
    Friend WithEvents txtButton2Data As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents lblButton3DataPoints As System.Windows.Forms.Label
    Friend WithEvents cmdButton3Copy As System.Windows.Forms.Button
    Friend WithEvents txtButton3Data As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents lblButton4DataPoints As System.Windows.Forms.Label
    Friend WithEvents cmdButton4Copy As System.Windows.Forms.Button
    Friend WithEvents txtButton4Data As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents lblButton5DataPoints As System.Windows.Forms.Label
    Friend WithEvents cmdButton5Copy As System.Windows.Forms.Button
    Friend WithEvents txtButton5Data As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tmrButtonStreaming As System.Windows.Forms.Timer
    Friend WithEvents SerialTerminalWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdClearReceive As System.Windows.Forms.Button
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents rtbReceive As System.Windows.Forms.RichTextBox
    Friend WithEvents txtSend2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdDisconnect As System.Windows.Forms.Button
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpKeyboard As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Button8 through Button105 share grpKeyboard with lblKey. Each is a separate field, so a
    ''' shared click handler sees a key only if that key is listed in its Handles clause or wired
    ''' with AddHandler.
    ''' </summary>
    Friend WithEvents Button105 As System.Windows.Forms.Button
    Friend WithEvents Button104 As System.Windows.Forms.Button
    Friend WithEvents Button103 As System.Windows.Forms.Button
    Friend WithEvents Button102 As System.Windows.Forms.Button
    Friend WithEvents Button101 As System.Windows.Forms.Button
    Friend WithEvents Button100 As System.Windows.Forms.Button
    Friend WithEvents Button99 As System.Windows.Forms.Button
    Friend WithEvents Button98 As System.Windows.Forms.Button
    Friend WithEvents Button97 As System.Windows.Forms.Button
    Friend WithEvents Button96 As System.Windows.Forms.Button
    Friend WithEvents Button95 As System.Windows.Forms.Button
    Friend WithEvents Button94 As System.Windows.Forms.Button
    Friend WithEvents Button93 As System.Windows.Forms.Button
    Friend WithEvents Button92 As System.Windows.Forms.Button
    Friend WithEvents Button91 As System.Windows.Forms.Button
    Friend WithEvents Button90 As System.Windows.Forms.Button
    Friend WithEvents Button89 As System.Windows.Forms.Button
    Friend WithEvents Button88 As System.Windows.Forms.Button
    Friend WithEvents Button87 As System.Windows.Forms.Button
    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents Button86 As System.Windows.Forms.Button
    Friend WithEvents Button85 As System.Windows.Forms.Button
    Friend WithEvents Button84 As System.Windows.Forms.Button
    Friend WithEvents Button83 As System.Windows.Forms.Button
    Friend WithEvents Button82 As System.Windows.Forms.Button
    Friend WithEvents Button81 As System.Windows.Forms.Button
    Friend WithEvents Button80 As System.Windows.Forms.Button
    Friend WithEvents Button79 As System.Windows.Forms.Button
    Friend WithEvents Button78 As System.Windows.Forms.Button
    Friend WithEvents Button77 As System.Windows.Forms.Button
    Friend WithEvents Button76 As System.Windows.Forms.Button
    Friend WithEvents Button75 As System.Windows.Forms.Button
    Friend WithEvents Button74 As System.Windows.Forms.Button
    Friend WithEvents Button73 As System.Windows.Forms.Button
    Friend WithEvents Button72 As System.Windows.Forms.Button
    Friend WithEvents Button71 As System.Windows.Forms.Button
    Friend WithEvents Button70 As System.Windows.Forms.Button
    Friend WithEvents Button69 As System.Windows.Forms.Button
    Friend WithEvents Button68 As System.Windows.Forms.Button
    Friend WithEvents Button67 As System.Windows.Forms.Button
    Friend WithEvents Button66 As System.Windows.Forms.Button
    Friend WithEvents Button65 As System.Windows.Forms.Button
    Friend WithEvents Button64 As System.Windows.Forms.Button
    Friend WithEvents Button63 As System.Windows.Forms.Button
    Friend WithEvents Button62 As System.Windows.Forms.Button
    Friend WithEvents Button61 As System.Windows.Forms.Button
    Friend WithEvents Button60 As System.Windows.Forms.Button
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Friend WithEvents Button55 As System.Windows.Forms.Button
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Button48 As System.Windows.Forms.Button
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents chkShowWhenStreaming As System.Windows.Forms.CheckBox

#Region "VARIBLES"

    ''' <summary>
    ''' Until assigned, these String fields are Nothing. Calling an instance member such as Length
    ''' or IndexOf on them throws NullReferenceException, while the VB functions Len and InStr treat
    ''' Nothing as zero length.
    ''' </summary>
    Private strBuffer As String     'DEFINE STRING 
    Private strBuffer2 As String     'DEFINE STRING 
    Private strBuffer3 As String     'DEFINE STRING 
    Private strOldBuffer As String     'DEFINE STRING 
    Private strBufferTemp As String     'DEFINE STRING 
    ''' <summary>
    ''' When the form is created, Integer and Long fields start at 0, Double fields at 0.0 and
    ''' Boolean fields at False, so none of the counters or flags below needs an explicit start
    ''' value.
    ''' </summary>
    Private intBufferLength As Integer  'DEFINE THE LENGTH OF THE BUFFER
    Private intStopCharPos As Integer
    Private intStopCharPos2 As Integer
    Public strLastARMData As String
    Private intRunTime As Integer
    Private intUploadCounter As Integer
    Private lngTimeLimitInuS As Long
    Private intCommandConfTimer As Integer
    Private intCharPos As Integer
    Private strLastARMCommand As String
    Private lngCheckForData As Long
    Private lngCheckForData2 As Long
    Private dblRuntime As Double
    Private dblTotalSamplesTaken As Double
    Private intSDATPos As Integer
    Private intEDATPos As Integer
    Private intEventsPos As Integer
    Private intOuputPortValue As Integer
    Private intInputPortValue As Integer
    ''' <summary>
    ''' All three are Long, matching the ByRef Long parameters of the two counter functions, so
    ''' passing a field lets the function write straight into it. Divide the tick difference by Freq
    ''' with / rather than \. With a difference of 5,000 and Freq of 10,000,000, / gives 0.0005 s,
    ''' while \ gives 0.
    ''' </summary>
    Private Ctr1 As Long, Ctr2 As Long, Freq As Long
    
    Private booSingleTap As Boolean
    Private booDoubleTap As Boolean
    Private booTTLCalibration As Boolean
    Private strTTLCalibration As String
    Private strDoubleTap As String
    Private intDoubleTap As Integer
    ''' <summary>
    ''' Declared as Double despite its prefix, so a fractional value assigned here is kept as it is.
    ''' Copying it into an Integer rounds it under VB's conversion rules.
    ''' </summary>
    Private intPICFactor As Double
    Private intTimingDelayInMs As Integer
    Private booPICLatencyTest As Boolean

    Private strHex As String


    Private intRemainder As Integer
    Private intResetCounter As Integer

    Private strBytesReceived As String
    Private intBytesReceived As Integer


    Private intTimingTestCounter As Integer
    Private intTTCycles As Integer
    Private intCycleMS As Integer
    Private dblElapsedTime As Double
    Private intTrialCounter As Integer

    Private strMessageText As String    'USED FOR SERIAL TERMINAL MESSAGE PREVIEW AND CONFIRMATION
    Private intB1Pressure As Integer
    Private intB1MaxPressure As Integer
    Private intB1UpPressure As Integer
    Private strButton1Data As String
    Private strButton2Data As String
    Private strButton3Data As String
    Private strButton4Data As String
    Private strButton5Data As String
    Private intBufferCounter As Integer
    Private booDebugBuffer As Boolean
    ''' <summary>
    ''' A Char, not a String, despite the prefix, so it holds exactly one character. Assigning a
    ''' longer String to it keeps only the first character.
    ''' </summary>
    Private strBufferCharacter As Char
    Private strBufferRemainingData As String
    Private intLastCompleteDataOffset As Integer

    ''' <summary>
    ''' Five matching groups of fields follow, one per button from 1 to 5. Each holds a data count,
    ''' a down flag, down, maximum and up pressures, a stream-inactive trigger count and an
    ''' up-pressure string. A change to one group's fields or types needs the same change in the
    ''' other four.
    ''' </summary>
    Private intButton1DataCount As Integer
    Private booButton1Down As Boolean
    Private intButton1DownPressure As Integer
    Private intButton1MaxPressure As Integer
    Private intButton1UpPressure As Integer
    Private intButton1StreamInactiveTriggerCount As Integer
    ''' <summary>
    ''' Kept as a String beside the Integer fields, so it can hold text that the Integer form
    ''' cannot, such as an empty value. Converting it with CInt throws if the text is not numeric.
    ''' </summary>
    Private strButton1UpPressure As String

    Private intButton2DataCount As Integer
    Private booButton2Down As Boolean
    Private intButton2DownPressure As Integer
    Private intButton2MaxPressure As Integer
    Private intButton2UpPressure As Integer
    Private intButton2StreamInactiveTriggerCount As Integer
    Private strButton2UpPressure As String

    Private intButton3DataCount As Integer
    Private booButton3Down As Boolean
    Private intButton3DownPressure As Integer
    Private intButton3MaxPressure As Integer
    Private intButton3UpPressure As Integer
    Private intButton3StreamInactiveTriggerCount As Integer
    Private strButton3UpPressure As String

    Private intButton4DataCount As Integer
    Private booButton4Down As Boolean
    Private intButton4DownPressure As Integer
    Private intButton4MaxPressure As Integer
    Private intButton4UpPressure As Integer
    Private intButton4StreamInactiveTriggerCount As Integer
    Private strButton4UpPressure As String
  
    Private intButton5DataCount As Integer
    Private booButton5Down As Boolean
    Private intButton5DownPressure As Integer
    Private intButton5MaxPressure As Integer
    Private intButton5UpPressure As Integer
    Private intButton5StreamInactiveTriggerCount As Integer
    Private strButton5UpPressure As String

    ''' <summary>
    ''' A single Char, like strBufferCharacter, so it holds one character, not a whole serial line.
    ''' </summary>
    Private strButtonInSerial As Char
    
    ''' <summary>
    ''' The total and counter are Integers, but the mean is a Double. In VB, / always divides as
    ''' floating point and \ truncates. With a total of 1,234 and a counter of 4, / gives 308.5 and
    ''' \ gives 308. Integer addition past 2,147,483,647 throws OverflowException unless overflow
    ''' checks are turned off.
    ''' </summary>
    Private intWeighingSmoothingCounter As Integer
    Private intWeighingCounter As Integer
    Private intWeighingTotal As Integer
    Private dblWeighingMean As Double

    Private strButton1GlobalData As String
    Private strButton2GlobalData As String
    Private strButton3GlobalData As String
    Private strButton4GlobalData As String
    Private strButton5GlobalData As String

    ''' <summary>
    ''' Named file, so inside this class an unqualified File resolves to this field rather than to
    ''' System.IO.File, because members take precedence over imported types. Static file methods
    ''' here must be written as IO.File or System.IO.File.
    ''' </summary>
    Private file As System.IO.StreamWriter
    ''' <summary>
    ''' A StreamReader keeps its file handle open until Close or Dispose is called on it.
    ''' </summary>
    Private fileRunner As System.IO.StreamReader
    Private strRunnerPath As String
    Private intLastBackslash As Integer
    Private intCommandLength As Integer
    Private strCommandCharacter As String
    Private intCommandCounter As Integer
    Private strCommand As String
    Private intStopCharPos3 As Integer
    Private strVariable As String
    Private strVariableValue As String
    Private intVariableValue As Integer
    ''' <summary>
    ''' Both are Strings, not Date values, so comparing or sorting them compares text, not points in
    ''' time.
    ''' </summary>
    Private datTodaysDate As String
    Private timCurrentRTC As String


    

    ''' <summary>
    ''' QueryPerformanceCounter writes the current 64-bit tick count into X through the ByRef Long.
    ''' QueryPerformanceFrequency writes the ticks per second. A nonzero return means the call
    ''' succeeded. The frequency does not change while the system is running, so it only needs to be
    ''' read once. Elapsed seconds are (Ctr2 - Ctr1) / Freq. For example, with Freq = 10,000,000 and
    ''' a difference of 25,000 ticks, the interval is 0.0025 s, or 2.5 ms.
    ''' Both read System.Diagnostics.Stopwatch, which gives the same counter in .NET and under Mono,
    ''' where Kernel32 is not there to call.
    ''' </summary>
    Public Function QueryPerformanceCounter(ByRef X As Long) As Short
        ' GetTimestamp returns Int64 ticks. If Stopwatch.IsHighResolution is False, the ticks come
        ' from the system timer and Frequency is 10,000,000, so resolution is coarser, but the
        ' elapsed-time formula still holds.
        X = Stopwatch.GetTimestamp()
        ' Always returns 1, so a caller that tests for zero never takes a failure branch.
        Return 1
    End Function
    ''' <summary>
    ''' Writes the counter's ticks per second into X.
    ''' </summary>
    Public Function QueryPerformanceFrequency(ByRef X As Long) As Short
        ' Stopwatch.Frequency is a Shared read-only field, so every call writes the same value
        ' into X.
        X = Stopwatch.Frequency
        ' Returns 1 unconditionally, the same as the counter function.
        Return 1
    End Function

#End Region
    

End Class
