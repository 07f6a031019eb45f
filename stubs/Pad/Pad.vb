' Pad stand-in: a plain stand-in for the JALROTEC QUARORIX pressure-sensitive response pad, so
' that the program's own serial code runs without the device. It is not the pad's firmware. It
' runs under Mono on the far side of a pseudo-terminal (see run.sh): socat hands it the pad's
' side of the port as its standard input and output. Commands come in as lines ending in CR LF,
' and replies go out as lines ending in LF alone, because ProcessSerial_Std splits lines at the
' LF and keeps any CR in the line text.
'
' Command mode:
'   CONN          answers JALROTEC
'   MODL, FIRM    answer the model or the firmware version
'   GSET          answers one NAME=value line for each setting, then STOP
'   TARn          tares button n+1 at its present load and answers the new tare value
'   CALn          takes the present load on button n+1 as the calibration weight (CALW grams)
'                 and answers the new calibration value
'   WEGn          answers the present force on button n+1 in grams
'   SERC, STRC, DBTn, UBTn, KDEB, TTLC, HIDC, TIHC, LEDC, CHBn, CHTn, CALW
'                 the number on the next line becomes the setting's running value
'   SAVE, LOAD    copy the running settings to the power-on defaults, or back
'   FACT          the factory settings run again
'   RUNE          force mode
'   X             back to command mode
' Nothing else is answered, and a blank line does nothing.
'
' In force mode a line goes out every sample period: five forces in grams, buttons 1 to 5, each
' two base-71 digits ("0" to "v", most significant first, so "vv" is 5040), then one TTL status
' digit: 0 none, 1 input 1, 2 input 2, 3 both. Only "X" is acted on in force mode. The other
' settings (STRC, SERC, TTLC and the rest) are kept and returned by GSET but change nothing here.
'
' Presses come from the press file, read as it grows (a FIFO works too), one line each:
'   press B PEAK MS   button B (1 to 5) rises to PEAK grams and falls back within MS ms
'   ttl I on|off      TTL input I (1 or 2) goes high or low
' Arguments: the press file (/tmp/quarorix-pad.in when none) and the sample period in
' milliseconds (25 when none, a pace the program keeps up with under Mono). The file is read
' from its start, so whoever starts the pad empties it first.

Module modPad

    Private Const strDefaultPressPath As String = "/tmp/quarorix-pad.in"
    Private Const intMaxGrams As Integer = 5040

    ''' <summary>
    ''' The settings in the order GSET gives them. MODL, FIRM, SERS and DICH are fixed; TARn and
    ''' CALn change only through TARn and CALn.
    ''' </summary>
    Private ReadOnly strSettingNames() As String = { _
        "MODL", "FIRM", "SERS", "DICH", "CALW", _
        "TAR0", "TAR1", "TAR2", "TAR3", "TAR4", _
        "CAL0", "CAL1", "CAL2", "CAL3", "CAL4", _
        "DBT0", "DBT1", "DBT2", "DBT3", "DBT4", _
        "UBT0", "UBT1", "UBT2", "UBT3", "UBT4", _
        "SERC", "STRC", "TTLC", "HIDC", "TIHC", "LEDC", "KDEB", _
        "CHB0", "CHB1", "CHB2", "CHB3", "CHB4", "CHT0", "CHT1"}

    ''' <summary>
    ''' The settings a command line can set. The value follows on the next line.
    ''' </summary>
    Private ReadOnly strWritableNames() As String = { _
        "CALW", "DBT0", "DBT1", "DBT2", "DBT3", "DBT4", "UBT0", "UBT1", "UBT2", "UBT3", "UBT4", _
        "SERC", "STRC", "TTLC", "HIDC", "TIHC", "LEDC", "KDEB", _
        "CHB0", "CHB1", "CHB2", "CHB3", "CHB4", "CHT0", "CHT1"}

    ''' <summary>
    ''' Each button's load cell: its reading in counts with no load, and the counts one gram adds.
    ''' The tare and calibration settings turn counts back into grams.
    ''' </summary>
    Private ReadOnly lngZeroCounts() As Long = {84210, 79655, 91032, 86487, 80974}
    Private ReadOnly dblCountsPerGram() As Double = {19.6, 20.3, 20.0, 19.8, 20.5}
    Private Const intNoiseCounts As Integer = 20

    Private dicRunning As Dictionary(Of String, String)
    Private dicPowerOn As Dictionary(Of String, String)
    Private strPendingName As String = ""

    Private booForceMode As Boolean = False
    Private intTTLStatus As Integer = 0
    Private lstPresses As New List(Of clsPress)
    Private rndNoise As New Random()
    Private swClock As Stopwatch = Stopwatch.StartNew()

    ''' <summary>
    ''' Guards the settings, the presses, the TTL status and the noise source, which the command,
    ''' stream and press threads share.
    ''' </summary>
    Private ReadOnly objState As New Object()
    ''' <summary>
    ''' Keeps each written line whole when replies and force lines go out at once.
    ''' </summary>
    Private ReadOnly objOutput As New Object()
    Private stmOut As Stream

    Private strPressPath As String = strDefaultPressPath
    Private intSamplePeriod As Integer = 25

    ''' <summary>
    ''' One press of one button, timed on swClock.
    ''' </summary>
    Private Class clsPress
        Public intChannel As Integer
        Public dblPeakGrams As Double
        Public lngStartMs As Long
        Public lngLengthMs As Long
    End Class

    Sub Main(ByVal strArgs() As String)
        If strArgs.Length > 0 Then
            strPressPath = strArgs(0)
        End If
        If strArgs.Length > 1 Then
            intSamplePeriod = Math.Max(1, CInt(strArgs(1)))
        End If

        dicRunning = FactorySettings()
        dicPowerOn = New Dictionary(Of String, String)(dicRunning)

        stmOut = Console.OpenStandardOutput()

        Dim thrStream As New Thread(AddressOf StreamLoop)
        thrStream.IsBackground = True
        thrStream.Start()

        Dim thrPresses As New Thread(AddressOf PressLoop)
        thrPresses.IsBackground = True
        thrPresses.Start()

        ' Commands are read until the port side closes, which ends the pad.
        Dim stmIn As Stream = Console.OpenStandardInput()
        Dim bytBuffer(1023) As Byte
        Dim sbLine As New StringBuilder()
        Dim intCount, i As Integer
        Do
            intCount = stmIn.Read(bytBuffer, 0, bytBuffer.Length)
            If intCount <= 0 Then
                Exit Do
            End If
            For i = 0 To intCount - 1
                If bytBuffer(i) = 13 Or bytBuffer(i) = 10 Then
                    DoCommand(sbLine.ToString())
                    sbLine.Length = 0
                ElseIf bytBuffer(i) <> 0 Then
                    sbLine.Append(Chr(bytBuffer(i)))
                End If
            Next
        Loop
        Environment.Exit(0)
    End Sub

    Private Function FactorySettings() As Dictionary(Of String, String)
        Dim dicSettings As New Dictionary(Of String, String)
        Dim i As Integer
        dicSettings("MODL") = "QUARORIX-5"
        dicSettings("FIRM") = "1.00"
        dicSettings("SERS") = "230400"
        dicSettings("DICH") = "11111"
        ' Every number here lies in 0 to 100, which any of the program's number boxes takes.
        dicSettings("CALW") = "100"
        For i = 0 To 4
            dicSettings("TAR" & i) = "" & lngZeroCounts(i)
            dicSettings("CAL" & i) = "" & CLng(100 * dblCountsPerGram(i))
            dicSettings("DBT" & i) = "20"
            dicSettings("UBT" & i) = "10"
            ' Key codes 30 to 34 are the keys "1" to "5".
            dicSettings("CHB" & i) = "" & (30 + i)
        Next
        dicSettings("SERC") = "0"
        dicSettings("STRC") = "1"
        dicSettings("TTLC") = "0"
        dicSettings("HIDC") = "0"
        dicSettings("TIHC") = "0"
        dicSettings("LEDC") = "1"
        dicSettings("KDEB") = "50"
        ' Key codes 4 and 5 are the keys "a" and "b".
        dicSettings("CHT0") = "4"
        dicSettings("CHT1") = "5"
        Return dicSettings
    End Function

    Private Sub DoCommand(ByVal strLine As String)
        Dim strCommand As String = UCase(Trim(strLine))
        Dim intValue, intChannel As Integer

        If strCommand = "" Then
            Exit Sub
        End If

        If booForceMode = True Then
            If strCommand = "X" Then
                booForceMode = False
            End If
            Exit Sub
        End If

        ' The line after a setting's name is its value; anything that is not a number is taken as
        ' the next command instead.
        If strPendingName <> "" Then
            Dim strName As String = strPendingName
            strPendingName = ""
            If Integer.TryParse(strCommand, intValue) = True Then
                SyncLock objState
                    dicRunning(strName) = "" & intValue
                End SyncLock
                Exit Sub
            End If
        End If

        If Array.IndexOf(strWritableNames, strCommand) >= 0 Then
            strPendingName = strCommand
            Exit Sub
        End If

        ' TARn, CALn and WEGn name button n+1 by n from 0 to 4.
        intChannel = -1
        If strCommand.Length = 4 Then
            If strCommand.Chars(3) >= "0"c And strCommand.Chars(3) <= "4"c Then
                intChannel = Asc(strCommand.Chars(3)) - 48
            End If
        End If

        Select Case strCommand
            Case "X"
                ' Already in command mode.
            Case "CONN"
                WriteLines("JALROTEC")
            Case "MODL", "FIRM"
                Dim strValue As String
                SyncLock objState
                    strValue = dicRunning(strCommand)
                End SyncLock
                WriteLines(strValue)
            Case "GSET"
                Dim sbDump As New StringBuilder()
                Dim strName As String
                SyncLock objState
                    For Each strName In strSettingNames
                        sbDump.Append(strName & "=" & dicRunning(strName) & vbLf)
                    Next
                End SyncLock
                sbDump.Append("STOP")
                WriteLines(sbDump.ToString())
            Case "SAVE"
                SyncLock objState
                    dicPowerOn = New Dictionary(Of String, String)(dicRunning)
                End SyncLock
            Case "LOAD"
                SyncLock objState
                    dicRunning = New Dictionary(Of String, String)(dicPowerOn)
                End SyncLock
            Case "FACT"
                SyncLock objState
                    dicRunning = FactorySettings()
                End SyncLock
            Case "RUNE"
                booForceMode = True
            Case Else
                If intChannel >= 0 Then
                    Select Case strCommand.Substring(0, 3)
                        Case "TAR"
                            WriteLines(Tare(intChannel))
                        Case "CAL"
                            WriteLines(Calibrate(intChannel))
                        Case "WEG"
                            WriteLines("" & ReadGrams(intChannel))
                    End Select
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The present reading, in counts, averaged over 16 readings.
    ''' </summary>
    Private Function AverageCounts(ByVal intChannel As Integer) As Double
        Dim dblTotal As Double = 0
        Dim i As Integer
        For i = 1 To 16
            dblTotal = dblTotal + ReadCounts(intChannel)
        Next
        Return dblTotal / 16
    End Function

    Private Function Tare(ByVal intChannel As Integer) As String
        SyncLock objState
            dicRunning("TAR" & intChannel) = "" & CLng(AverageCounts(intChannel))
            Return dicRunning("TAR" & intChannel)
        End SyncLock
    End Function

    ''' <summary>
    ''' The calibration value is the counts that the calibration weight adds above the tare. Less
    ''' than one count for each gram of it means no weight is on the button, and the value stays.
    ''' </summary>
    Private Function Calibrate(ByVal intChannel As Integer) As String
        Dim dblCounts As Double
        SyncLock objState
            dblCounts = AverageCounts(intChannel) - CDbl(dicRunning("TAR" & intChannel))
            If dblCounts >= CDbl(dicRunning("CALW")) And dblCounts >= 1 Then
                dicRunning("CAL" & intChannel) = "" & CLng(dblCounts)
            End If
            Return dicRunning("CAL" & intChannel)
        End SyncLock
    End Function

    ''' <summary>
    ''' One reading of a button's load cell: its load in counts plus a little noise.
    ''' </summary>
    Private Function ReadCounts(ByVal intChannel As Integer) As Long
        SyncLock objState
            Return lngZeroCounts(intChannel) + CLng(LoadGrams(intChannel) * dblCountsPerGram(intChannel)) _
                + rndNoise.Next(-intNoiseCounts, intNoiseCounts + 1)
        End SyncLock
    End Function

    ''' <summary>
    ''' The force on a button in grams as the pad reports it, from one reading through the tare,
    ''' calibration and calibration weight settings, kept within 0 to 5040.
    ''' </summary>
    Private Function ReadGrams(ByVal intChannel As Integer) As Integer
        Dim dblGrams As Double
        SyncLock objState
            dblGrams = (ReadCounts(intChannel) - CDbl(dicRunning("TAR" & intChannel))) _
                * CDbl(dicRunning("CALW")) / CDbl(dicRunning("CAL" & intChannel))
        End SyncLock
        If dblGrams < 0 Then
            dblGrams = 0
        End If
        If dblGrams > intMaxGrams Then
            dblGrams = intMaxGrams
        End If
        Return CInt(Math.Round(dblGrams))
    End Function

    ''' <summary>
    ''' The load of the presses on a button now, in grams. A press rises over its first quarter,
    ''' holds its peak over the middle half and falls back over its last quarter. Presses that
    ''' have ended are dropped.
    ''' </summary>
    Private Function LoadGrams(ByVal intChannel As Integer) As Double
        Dim lngNow As Long = swClock.ElapsedMilliseconds
        Dim dblLoad As Double = 0
        Dim dblPart As Double
        lstPresses.RemoveAll(Function(prsPress) lngNow > prsPress.lngStartMs + prsPress.lngLengthMs)
        For Each prsPress As clsPress In lstPresses
            If prsPress.intChannel = intChannel Then
                dblPart = (lngNow - prsPress.lngStartMs) / prsPress.lngLengthMs
                If dblPart < 0.25 Then
                    dblLoad = dblLoad + prsPress.dblPeakGrams * dblPart / 0.25
                ElseIf dblPart <= 0.75 Then
                    dblLoad = dblLoad + prsPress.dblPeakGrams
                Else
                    dblLoad = dblLoad + prsPress.dblPeakGrams * (1 - dblPart) / 0.25
                End If
            End If
        Next
        Return dblLoad
    End Function

    ''' <summary>
    ''' Two base-71 digits, most significant first: 850 = 11 * 71 + 69 gives ";" (48 + 11) and "u"
    ''' (48 + 69).
    ''' </summary>
    Private Function ToBase71(ByVal intGrams As Integer) As String
        Return Chr(48 + intGrams \ 71) & Chr(48 + intGrams Mod 71)
    End Function

    ''' <summary>
    ''' Sends a force line every sample period while in force mode. The pace is kept on the clock,
    ''' so a late line does not delay the ones after it.
    ''' </summary>
    Private Sub StreamLoop()
        Dim lngNext As Long = swClock.ElapsedMilliseconds
        Dim lngWait As Long
        Dim sbLine As New StringBuilder()
        Dim i As Integer
        Do
            lngNext = lngNext + intSamplePeriod
            lngWait = lngNext - swClock.ElapsedMilliseconds
            If lngWait > 0 Then
                Thread.Sleep(CInt(lngWait))
            ElseIf lngWait < -1000 Then
                ' Far behind, as when no one read the port for a while: start the pace afresh.
                lngNext = swClock.ElapsedMilliseconds
            End If
            If booForceMode = True Then
                sbLine.Length = 0
                For i = 0 To 4
                    sbLine.Append(ToBase71(ReadGrams(i)))
                Next
                SyncLock objState
                    sbLine.Append(intTTLStatus)
                End SyncLock
                SyncLock objOutput
                    ' Checked again here, so no force line follows the reply to a command sent
                    ' after "X".
                    If booForceMode = True Then
                        WriteBytes(sbLine.ToString() & vbLf)
                    End If
                End SyncLock
            End If
        Loop
    End Sub

    Private Sub WriteLines(ByVal strText As String)
        SyncLock objOutput
            WriteBytes(strText & vbLf)
        End SyncLock
    End Sub

    Private Sub WriteBytes(ByVal strText As String)
        Dim bytText() As Byte = Encoding.ASCII.GetBytes(strText)
        stmOut.Write(bytText, 0, bytText.Length)
        stmOut.Flush()
    End Sub

    ''' <summary>
    ''' Reads the press file as it grows. A file that is emptied is read again from its start.
    ''' </summary>
    Private Sub PressLoop()
        Dim fsPresses As FileStream
        Dim bytBuffer(1023) As Byte
        Dim sbLine As New StringBuilder()
        Dim intCount, i As Integer
        Try
            If File.Exists(strPressPath) = False Then
                File.WriteAllText(strPressPath, "")
            End If
            fsPresses = New FileStream(strPressPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        Catch ex As Exception
            Console.Error.WriteLine("Pad: cannot read the press file " & strPressPath & ": " & ex.Message)
            Exit Sub
        End Try
        Do
            intCount = fsPresses.Read(bytBuffer, 0, bytBuffer.Length)
            If intCount <= 0 Then
                If fsPresses.CanSeek = True Then
                    If fsPresses.Length < fsPresses.Position Then
                        fsPresses.Position = 0
                        sbLine.Length = 0
                    End If
                End If
                Thread.Sleep(20)
            Else
                For i = 0 To intCount - 1
                    If bytBuffer(i) = 13 Or bytBuffer(i) = 10 Then
                        DoPressLine(sbLine.ToString())
                        sbLine.Length = 0
                    Else
                        sbLine.Append(Chr(bytBuffer(i)))
                    End If
                Next
            End If
        Loop
    End Sub

    Private Sub DoPressLine(ByVal strLine As String)
        Dim strWords() As String = LCase(strLine).Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
        Dim intButton, intPeak, intLength, intInput As Integer

        If strWords.Length = 0 Then
            Exit Sub
        End If

        If strWords(0) = "press" And strWords.Length = 4 Then
            If Integer.TryParse(strWords(1), intButton) And Integer.TryParse(strWords(2), intPeak) _
                And Integer.TryParse(strWords(3), intLength) Then
                If intButton >= 1 And intButton <= 5 And intPeak >= 0 And intLength > 0 Then
                    Dim prsPress As New clsPress()
                    prsPress.intChannel = intButton - 1
                    prsPress.dblPeakGrams = intPeak
                    prsPress.lngStartMs = swClock.ElapsedMilliseconds
                    prsPress.lngLengthMs = intLength
                    SyncLock objState
                        lstPresses.Add(prsPress)
                    End SyncLock
                    Exit Sub
                End If
            End If
        End If

        If strWords(0) = "ttl" And strWords.Length = 3 Then
            If Integer.TryParse(strWords(1), intInput) And intInput >= 1 And intInput <= 2 Then
                ' Input 1 is bit 1 and input 2 is bit 2 of the status digit.
                SyncLock objState
                    If strWords(2) = "on" Or strWords(2) = "1" Then
                        intTTLStatus = intTTLStatus Or intInput
                        Exit Sub
                    End If
                    If strWords(2) = "off" Or strWords(2) = "0" Then
                        intTTLStatus = intTTLStatus And Not intInput
                        Exit Sub
                    End If
                End SyncLock
            End If
        End If

        Console.Error.WriteLine("Pad: not understood: " & strLine & " (press BUTTON GRAMS MS, or ttl INPUT on|off)")
    End Sub

End Module
