Imports System
Imports System.IO
Imports System.IO.Ports
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel
Imports FarPoint.Win
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Configuration

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Polls for settings replies from the QUARORIX. The timer keeps ticking until the buffer holds
    ''' data. A single-value command is then written once, or a full settings dump is parsed once
    ''' the GSETSTOP flag is set. Any parse failure below throws out of this Tick handler.
    ''' </summary>
    Private Sub tmrGetSettings_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrGetSettings.Tick
        'tmrGetSettings timer gets control when a command is sent to the QUARORIX firmware asking for 
        'a specific response

        If strBufferCompleteData.Length > 0 Then
            'Which command was sent to the QUARORIX that we need to process?
            Select Case strLastCommandSent
                ' Each single-command case disables the timer, so a reply is written to its
                ' control only once. If strLastCommandSent matches no case, the timer keeps
                ' running.
                Case "TAR0"
                    txtTAR0.Text = strBufferCompleteData
                    tmrGetSettings.Enabled = False
                Case "TAR1"
                    txtTAR1.Text = strBufferCompleteData
                    tmrGetSettings.Enabled = False
                Case "TAR2"
                    txtTAR2.Text = strBufferCompleteData
                    tmrGetSettings.Enabled = False
                Case "TAR3"
                    txtTAR3.Text = strBufferCompleteData
                    tmrGetSettings.Enabled = False
                Case "TAR4"
                    txtTAR4.Text = strBufferCompleteData
                    tmrGetSettings.Enabled = False

                Case "CAL0"
                    txtCAL0.Text = strBufferCompleteData
                    tmrGetSettings.Enabled = False
                Case "CAL1"
                    txtCAL1.Text = strBufferCompleteData
                    tmrGetSettings.Enabled = False
                Case "CAL2"
                    txtCAL2.Text = strBufferCompleteData
                    tmrGetSettings.Enabled = False
                Case "CAL3"
                    txtCAL3.Text = strBufferCompleteData
                    tmrGetSettings.Enabled = False
                Case "CAL4"
                    txtCAL4.Text = strBufferCompleteData
                    tmrGetSettings.Enabled = False

                Case "DBT0"
                    ' The DBT and UBT cases convert strVariableValue, not strBufferCompleteData.
                    ' CDec throws on non-numeric text, and Value throws outside the control's
                    ' Minimum..Maximum.
                    numDBT0.Value = CDec(strVariableValue)
                    tmrGetSettings.Enabled = False
                Case "DBT1"
                    numDBT1.Value = CDec(strVariableValue)
                    tmrGetSettings.Enabled = False
                Case "DBT2"
                    numDBT2.Value = CDec(strVariableValue)
                    tmrGetSettings.Enabled = False
                Case "DBT3"
                    numDBT3.Value = CDec(strVariableValue)
                    tmrGetSettings.Enabled = False
                Case "DBT4"
                    numDBT4.Value = CDec(strVariableValue)
                    tmrGetSettings.Enabled = False

                Case "UBT0"
                    numUBT0.Value = CDec(strVariableValue)
                    tmrGetSettings.Enabled = False
                Case "UBT1"
                    numUBT1.Value = CDec(strVariableValue)
                    tmrGetSettings.Enabled = False
                Case "UBT2"
                    numUBT2.Value = CDec(strVariableValue)
                    tmrGetSettings.Enabled = False
                Case "UBT3"
                    numUBT3.Value = CDec(strVariableValue)
                    tmrGetSettings.Enabled = False
                Case "UBT4"
                    numUBT4.Value = CDec(strVariableValue)
                    tmrGetSettings.Enabled = False

            End Select

            ' The full dump is processed only after the GSETSTOP flag is set. The flag is cleared
            ' first so the next request starts clean.
            If booGSETSTOPReceived = True Then
                'All information has been received from QUARORIX so stop timer and reset event
                booGSETSTOPReceived = False
                tmrGetSettings.Enabled = False
                ' Puts the interval back to the serial scan speed, so the next time the timer is
                ' enabled it polls at that rate.
                tmrGetSettings.Interval = intSerialScanSpeed

                'Remove invalid lines from strGetSettings (those lines with no data)
                Dim strGetSettingsArray() As String
                ' The split is on the CR+LF pair only. The loop then packs the non-empty entries
                ' to the front, and intTemp ends as the index of the last one.
                strGetSettingsArray = Split(strGetSettings, vbCrLf)
                Dim intTemp As Integer = -1
                Dim i As Integer

                For i = 0 To strGetSettingsArray.Length - 1
                    If strGetSettingsArray(i) <> "" Then
                        intTemp = intTemp + 1
                        strGetSettingsArray(intTemp) = strGetSettingsArray(i)
                    End If
                Next i
                ' If every entry was empty, intTemp stays -1. The array becomes empty and the
                ' setting loop below does not run.
                ReDim Preserve strGetSettingsArray(intTemp)

                'Setting loop; sets controls with current settings received from QUARORIX (not the Serial Port Number or Speed (these are set by the QUARORIX))
                'NOTE: Settings from the QUARORIX are set into GUI controls, NOT the global variables. This is to facilitate the use of the GUI as both a monitor of the QUARORIX 
                'and a controller for the QUARORIX. An event "attached" to the GUI controls (like the "checked_changed" or "TextChanged" events will notice the change and
                '    handle the setting of any needed global variables, if required.
                For i = 0 To intTemp
                    ' Every non-empty line must be at least 4 characters long, or Substring
                    ' throws. A line with no "=" keeps this 4-character name and reuses
                    ' strVariableValue from the previous line.
                    strVariable = strGetSettingsArray(i).Substring(0, 4)
                    If strVariable = "STOP" Then
                    End If
                    intStopCharPos3 = InStr(strGetSettingsArray(i), "=")
                    If intStopCharPos3 > 0 Then
                        strVariable = strGetSettingsArray(i).Substring(0, intStopCharPos3 - 1)
                        ' InStr is 1-based, so the name is everything before "=". The Mid length
                        ' runs past the end and is clipped, so the value is everything after "=".
                        ' Example: "TAR0=512" gives pos 5, name "TAR0", Mid(line, 6, 5) = "512".
                        strVariableValue = Mid(strGetSettingsArray(i), intStopCharPos3 + 1, Len(strGetSettingsArray(i)) - Len(strVariable) + 1)
                        If booGlobalDebug = True Then
                            Debug("strVariable = " & strVariable & " strVariableValue = " & strVariableValue)
                        End If
                    End If
                    Select Case strVariable
                        Case "MODL"
                            txtMODL.Text = strVariableValue
                        Case "FIRM"
                            txtFIRM.Text = strVariableValue
                        Case "CALW"
                            ' The string is converted implicitly. Non-numeric text throws, and so
                            ' does a value outside the control's range.
                            numCALW.Value = strVariableValue

                            '------------------------------------TAR readings and controls
                            'TAR readings
                        Case "TAR0"
                            txtTAR0.Text = strVariableValue
                            ' The global is read back from the text box, so it always matches what
                            ' is displayed. CInt throws on empty or non-numeric text.
                            intTarWeight0 = CInt(txtTAR0.Text)
                        Case "TAR1"
                            txtTAR1.Text = strVariableValue
                            intTarWeight1 = CInt(txtTAR1.Text)
                        Case "TAR2"
                            txtTAR2.Text = strVariableValue
                            intTarWeight2 = CInt(txtTAR2.Text)
                        Case "TAR3"
                            txtTAR3.Text = strVariableValue
                            intTarWeight3 = CInt(txtTAR3.Text)
                        Case "TAR4"
                            txtTAR4.Text = strVariableValue
                            intTarWeight4 = CInt(txtTAR4.Text)

                            '------------------------------------CAL readings and controls
                            'CAL readings
                        Case "CAL0"
                            txtCAL0.Text = strVariableValue
                            intCalWeight0 = CInt(txtCAL0.Text)
                        Case "CAL1"
                            txtCAL1.Text = strVariableValue
                            intCalWeight1 = CInt(txtCAL1.Text)
                        Case "CAL2"
                            txtCAL2.Text = strVariableValue
                            intCalWeight2 = CInt(txtCAL2.Text)
                        Case "CAL3"
                            txtCAL3.Text = strVariableValue
                            intCalWeight3 = CInt(txtCAL3.Text)
                        Case "CAL4"
                            txtCAL4.Text = strVariableValue
                            intCalWeight4 = CInt(txtCAL4.Text)

                            'DBT0 value change event is handled in numDBT0 value change event
                            'Get value from QUARORIX and set control numDBT0. Set Global variable from numDBT0 value.
                        Case "DTBS"
                            ' The stored threshold is five times the value received. Example: 20
                            ' becomes 100.
                            intButtonDownThreshold = CInt(strVariableValue)
                            intButtonDownThreshold = intButtonDownThreshold * 5
                        Case "DBT0"
                            numDBT0.Value = strVariableValue
                            ' The threshold arrays are 1-based by channel, so DBT0 goes to index 1
                            ' and DBT4 to index 5. Index 0 is not set here.
                            intButtonDownThresholds(1) = numDBT0.Value
                        Case "DBT1"
                            numDBT1.Value = strVariableValue
                            intButtonDownThresholds(2) = numDBT1.Value
                        Case "DBT2"
                            numDBT2.Value = strVariableValue
                            intButtonDownThresholds(3) = numDBT2.Value
                        Case "DBT3"
                            numDBT3.Value = strVariableValue
                            intButtonDownThresholds(4) = numDBT3.Value
                        Case "DBT4"
                            numDBT4.Value = strVariableValue
                            intButtonDownThresholds(5) = numDBT4.Value

                            'UBT0 value change event is handled in numUBT0 value change event
                            'Get value from QUARORIX and set control numUBT0. Set Global variable from numUBT0 value.
                        Case "UBT0"
                            numUBT0.Value = strVariableValue
                            ' Same 1-based layout as the down thresholds: UBT0 goes to index 1.
                            intButtonUpThresholds(1) = numUBT0.Value
                        Case "UBT1"
                            numUBT1.Value = strVariableValue
                            intButtonUpThresholds(2) = numUBT1.Value
                        Case "UBT2"
                            numUBT2.Value = strVariableValue
                            intButtonUpThresholds(3) = numUBT2.Value
                        Case "UBT3"
                            numUBT3.Value = strVariableValue
                            intButtonUpThresholds(4) = numUBT3.Value
                        Case "UBT4"
                            numUBT4.Value = strVariableValue
                            intButtonUpThresholds(5) = numUBT4.Value


                            'NOTE: GUI controls which can be changed by the QUARORIX firmware do NOT fire their "value change" events that would allow the GUI to handle the change. 
                            'Those events can only be fired by the user. The GUI controls have been set by a similar routine "GetRunningSettingsForGUI" which is called from 
                            'the GUI load event. As such, some settings (like Serial Port Number and Speed, cannot be set by the QUARORIX. They must be determined by the PC 
                            'prior to communication with the QUARORIX and must, thereby, be set by the user. So when the GUI is launched, that is provided by the user settings
                            'stored in the settings file. The GUI then takes the user settings and attempts to set the QUARORIX to those settings.

                        Case "SERC"
                            'SERIAL MODE
                            chkSERC.Checked = CBool(strVariableValue)
                        Case "STRC"
                            'STREAMING MODE
                            chkSTRC.Checked = CBool(strVariableValue)
                        Case "TTLC"
                            'TTL MODE
                            chkTTLO.Checked = CBool(strVariableValue)
                        Case "HIDC"
                            'HID MODE
                            chkHIDC.Checked = CBool(strVariableValue)
                        Case "TIHC"
                            chkTIHC.Checked = CBool(strVariableValue)
                        Case "LEDC"
                            chkLEDC.Checked = CBool(strVariableValue)
                        Case "DICH"
                            ' DICH is a flag string in which character n is channel n. Only "1"
                            ' marks a channel installed. A string shorter than 5 characters makes
                            ' Mid return "", so the missing channels are set to not installed.
                            If Mid(strVariableValue, 1, 1) = "1" Then
                                chkChannel1Installed.Checked = True
                                booChannel1Installed = True
                            Else
                                chkChannel1Installed.Checked = False
                                booChannel1Installed = False
                            End If

                            If Mid(strVariableValue, 2, 1) = "1" Then
                                chkChannel2Installed.Checked = True
                                booChannel2Installed = True
                            Else
                                chkChannel2Installed.Checked = False
                                booChannel2Installed = False
                            End If

                            If Mid(strVariableValue, 3, 1) = "1" Then
                                chkChannel3Installed.Checked = True
                                booChannel3Installed = True
                            Else
                                chkChannel3Installed.Checked = False
                                booChannel3Installed = False
                            End If

                            If Mid(strVariableValue, 4, 1) = "1" Then
                                chkChannel4Installed.Checked = True
                                booChannel4Installed = True
                            Else
                                chkChannel4Installed.Checked = False
                                booChannel4Installed = False
                            End If

                            If Mid(strVariableValue, 5, 1) = "1" Then
                                chkChannel5Installed.Checked = True
                                booChannel5Installed = True
                            Else
                                chkChannel5Installed.Checked = False
                                booChannel5Installed = False
                            End If

                        Case "SERS"
                            'SERIAL SPEED
                            'For speed, we set the control and the global variable. The control is only used to display the global variable.
                            intSerialSpeed = CInt(strVariableValue)
                            txtSerialSpeed.Text = strVariableValue
                        Case "KDEB"
                            numHIDDebounceWindow.Value = strVariableValue
                        Case "CHB0"
                            ' CInt throws on non-numeric text before any mapping is tried.
                            intVariableValue = CInt(strVariableValue)
                            ' Both comparisons are numeric, because the string is converted for
                            ' the comparison and for the addition. Codes 4..29 give Chr(97..122),
                            ' "a".."z". Codes 30..38 give Chr(49..57), "1".."9". Code 39 gives
                            ' "0". Example: 4 gives Chr(93 + 4) = "a". Any other code leaves the
                            ' combo box unchanged.
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboCHB0.Text = Chr(93 + strVariableValue)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboCHB0.Text = Chr(19 + strVariableValue)
                            End If
                            If intVariableValue = 39 Then
                                cboCHB0.Text = "0"
                            End If
                        Case "CHB1"
                            intVariableValue = CInt(strVariableValue)
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboCHB1.Text = Chr(93 + strVariableValue)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboCHB1.Text = Chr(19 + strVariableValue)
                            End If
                            If intVariableValue = 39 Then
                                cboCHB1.Text = "0"
                            End If
                        Case "CHB2"
                            intVariableValue = CInt(strVariableValue)
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboCHB2.Text = Chr(93 + strVariableValue)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboCHB2.Text = Chr(19 + strVariableValue)
                            End If
                            If intVariableValue = 39 Then
                                cboCHB2.Text = "0"
                            End If
                        Case "CHB3"
                            intVariableValue = CInt(strVariableValue)
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboCHB3.Text = Chr(93 + strVariableValue)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboCHB3.Text = Chr(19 + strVariableValue)
                            End If
                            If intVariableValue = 39 Then
                                cboCHB3.Text = "0"
                            End If
                        Case "CHB4"
                            intVariableValue = CInt(strVariableValue)
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboCHB4.Text = Chr(93 + strVariableValue)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboCHB4.Text = Chr(19 + strVariableValue)
                            End If
                            If intVariableValue = 39 Then
                                cboCHB4.Text = "0"
                            End If
                        Case "CHT0"
                            ' The TTL inputs use the same code-to-character mapping as CHB0..CHB4.
                            intVariableValue = CInt(strVariableValue)
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboTTLIn1.Text = Chr(93 + strVariableValue)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboTTLIn1.Text = Chr(19 + strVariableValue)
                            End If
                            If intVariableValue = 39 Then
                                cboTTLIn1.Text = "0"
                            End If
                        Case "CHT1"
                            intVariableValue = CInt(strVariableValue)
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboTTLIn2.Text = Chr(93 + strVariableValue)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboTTLIn2.Text = Chr(19 + strVariableValue)
                            End If
                            If intVariableValue = 39 Then
                                cboTTLIn2.Text = "0"
                            End If
                    End Select
                Next
            End If
            ' Runs on every tick that finds data, whether or not the full dump has been received.
            ShowCursor()
        End If
    End Sub

    ''' <summary>
    ''' The screen is cleared before the request, so a setting missing from the reply does not leave
    ''' a stale value on screen.
    ''' </summary>
    Private Sub cmdGetSettingsFromQUARORIX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetSettingsFromQUARORIX.Click
        ClearAll()
        GetRunningSettings()
    End Sub

    ''' <summary>
    ''' Resets the displayed settings before a fresh request. Controls not listed here keep their
    ''' current values until a reply overwrites them. These include chkSTRC, the channel check
    ''' boxes, txtSerialSpeed, numCALW and numHIDDebounceWindow.
    ''' </summary>
    Private Sub ClearAll()
        'Clear all contents of GUI
        txtMODL.Text = ""
        txtFIRM.Text = ""

        txtTAR0.Text = ""
        txtTAR1.Text = ""
        txtTAR2.Text = ""
        txtTAR3.Text = ""
        txtTAR4.Text = ""

        txtCAL0.Text = ""
        txtCAL1.Text = ""
        txtCAL2.Text = ""
        txtCAL3.Text = ""
        txtCAL4.Text = ""

        txtSF0.Text = ""
        txtSF1.Text = ""
        txtSF2.Text = ""
        txtSF3.Text = ""
        txtSF4.Text = ""

        txtCALcal0.Text = ""
        txtCALcal1.Text = ""
        txtCALcal2.Text = ""
        txtCALcal3.Text = ""
        txtCALcal4.Text = ""

        ' Zero must lie within each control's Minimum..Maximum, or the assignment throws.
        numDBT0.Value = 0
        numDBT1.Value = 0
        numDBT2.Value = 0
        numDBT3.Value = 0
        numDBT4.Value = 0

        numUBT0.Value = 0
        numUBT1.Value = 0
        numUBT2.Value = 0
        numUBT3.Value = 0
        numUBT4.Value = 0

        chkSERC.Checked = False
        chkTTLO.Checked = False
        chkHIDC.Checked = False
        chkLEDC.Checked = False
        chkTIHC.Checked = False

        ' Setting Text to "" clears the shown key mapping without changing the combo box's item
        ' list.
        cboCHB0.Text = ""
        cboCHB1.Text = ""
        cboCHB2.Text = ""
        cboCHB3.Text = ""
        cboCHB4.Text = ""
        cboTTLIn1.Text = ""
        cboTTLIn2.Text = ""
    End Sub

End Class
