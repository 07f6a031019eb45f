' Handles replies from the serial link on each tick of a settings timer and copies the values into
' the form's controls and into fields declared outside this method. A reply in
' strBufferCompleteData is first matched against strLastCommandSent, so a single-value query such
' as a WEG, TAR, CAL, DBT or UBT read fills one control and stops the timer. Once
' booGSETSTOPReceived is set, the multi-line reply gathered in strGetSettings is split into
' NAME=VALUE lines, and each known name updates its control and, for several, a cached number. The
' progress bar and cursor are updated along the way, and the bar's hide timer is started at the
' end of every tick.
Imports System.IO.Ports
Imports NationalInstruments.UI.WindowsForms


Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strBufferCompleteData is read but never cleared here, so a tick that leaves tmrGetSettings
    ''' enabled handles the same text again on the next tick.
    ''' </summary>
    Private Sub tmrGetSettings_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrGetSettings.Tick
        If strBufferCompleteData.Length > 0 Then
            Dim intIndexPointer As Integer 'Pointer into String Array
            Dim intEntry As Integer 'Entries in String Array
            Dim strSplit() As String 'String Array To Separate Commands
            Dim intPointer As Integer 'Pointer into String Array
            ' The reply is interpreted by the last command sent. A command with no matching case
            ' leaves the controls alone and the timer running.
            Select Case strLastCommandSent
                Case "WEG0"
                    ' The reply is trimmed here because the next line converts the text to a
                    ' number.
                    txtWEG0.Text = Trim(strBufferCompleteData)
                    ' The text is converted implicitly to a number, multiplied by 0.00980665 and
                    ' rounded to four decimals, so a reading of 100 gives 0.980665, shown as
                    ' 0.9807. Non-numeric text raises an invalid cast exception.
                    txtWEG0N.Text = FormatNumber(txtWEG0.Text * 0.00980665, 4)
                    ' Stopping the timer ends this single-value query so the same buffer is not
                    ' handled again.
                    tmrGetSettings.Enabled = False
                Case "WEG1"
                    txtWEG1.Text = Trim(strBufferCompleteData)
                    txtWEG1N.Text = FormatNumber(txtWEG1.Text * 0.00980665, 4)
                    tmrGetSettings.Enabled = False
                Case "WEG2"
                    txtWEG2.Text = Trim(strBufferCompleteData)
                    txtWEG2N.Text = FormatNumber(txtWEG2.Text * 0.00980665, 4)
                    tmrGetSettings.Enabled = False
                Case "WEG3"
                    txtWEG3.Text = Trim(strBufferCompleteData)
                    txtWEG3N.Text = FormatNumber(txtWEG3.Text * 0.00980665, 4)
                    tmrGetSettings.Enabled = False
                Case "WEG4"
                    txtWEG4.Text = Trim(strBufferCompleteData)
                    txtWEG4N.Text = FormatNumber(txtWEG4.Text * 0.00980665, 4)
                    tmrGetSettings.Enabled = False
                Case "TAR0"
                    ' TAR and CAL replies are copied untrimmed, unlike the WEG readings, so any
                    ' surrounding spaces or line breaks stay in the box.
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
                    ' The DBT and UBT cases read strVariableValue, which is declared outside this
                    ' method and holds whatever was last stored there, not the text in
                    ' strBufferCompleteData.
                    numDBT0.Value = strVariableValue
                    tmrGetSettings.Enabled = False
                Case "DBT1"
                    numDBT1.Value = strVariableValue
                    tmrGetSettings.Enabled = False
                Case "DBT2"
                    numDBT2.Value = strVariableValue
                    tmrGetSettings.Enabled = False
                Case "DBT3"
                    numDBT3.Value = strVariableValue
                    tmrGetSettings.Enabled = False
                Case "DBT4"
                    numDBT4.Value = strVariableValue
                    tmrGetSettings.Enabled = False
                Case "UBT0"
                    numUBT0.Value = strVariableValue
                    tmrGetSettings.Enabled = False
                Case "UBT1"
                    numUBT1.Value = strVariableValue
                    tmrGetSettings.Enabled = False
                Case "UBT2"
                    numUBT2.Value = strVariableValue
                    tmrGetSettings.Enabled = False
                Case "UBT3"
                    numUBT3.Value = strVariableValue
                    tmrGetSettings.Enabled = False
                Case "UBT4"
                    numUBT4.Value = strVariableValue
                    tmrGetSettings.Enabled = False
                Case "DICH"
                    ' Each of the five characters flags one channel. A "1" marks the channel
                    ' installed, and any other character marks it absent, as does a missing one,
                    ' since Mid returns an empty string past the end. For example "10100" checks
                    ' channels 1 and 3 only.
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
                ' Unlike the cases above, DICH, SERS and KDEB do not stop tmrGetSettings.
                Case "SERS"
                    ' intSerialSpeed takes the text by implicit conversion, so a non-numeric value
                    ' raises an exception before the text box is updated.
                    intSerialSpeed = strVariableValue
                    txtSerialSpeed.Text = strVariableValue
                Case "KDEB"
                    numHIDDebounceWindow.Value = strVariableValue
            End Select

            'Start Getting Settings
            If booGSETSTOPReceived = True Then
                ' Clearing the flag first means the collected settings are parsed only once. The
                ' timer is also stopped and its interval returned to the normal scan rate.
                booGSETSTOPReceived = False
                tmrGetSettings.Enabled = False
                tmrGetSettings.Interval = intSerialScanSpeed 'Restore Normal Serial Scan
                strSplit = Split(strGetSettings, vbCrLf) 'strGetSettings was set to all returned data
                ' intIndexPointer ends as the index of the last non-empty entry, or -1 when every
                ' entry is empty. Blank lines and a trailing CR LF produce such empty entries.
                intIndexPointer = -1
                For intEntry = 0 To strSplit.Length - 1
                    ' Non-empty entries are moved down in place, keeping their order, so
                    ' {"A","","B",""} becomes {"A","B"} after the ReDim.
                    If strSplit(intEntry) <> "" Then
                        intIndexPointer = intIndexPointer + 1
                        strSplit(intIndexPointer) = strSplit(intEntry)
                    End If
                Next
                ' With intIndexPointer at -1 this yields an empty array, and the loop below does
                ' not run.
                ReDim Preserve strSplit(intIndexPointer)
                For intPointer = 0 To intIndexPointer
                    ' MainProgressBar gets the current index and the last index, so for 10
                    ' settings it is called with 0 through 9 against 9.
                    MainProgressBar(intPointer, intIndexPointer)
                    ' Each line needs at least four characters or Substring throws. A line without
                    ' "=" keeps this four-character name and reuses the strVariableValue left from
                    ' the previous line.
                    strVariable = strSplit(intPointer).Substring(0, 4)
                    ' InStr is 1-based and returns 0 when there is no "=".
                    intStopCharPos3 = InStr(strSplit(intPointer), "=")
                    If intStopCharPos3 > 0 Then
                        ' For "TAR0=123", InStr returns 5, so the name is the first 4 characters
                        ' and Mid starts at position 6. Its length of 8 - 4 + 1 = 5 runs past the
                        ' end, which Mid allows, so the value is the rest of the line, "123".
                        strVariable = strSplit(intPointer).Substring(0, intStopCharPos3 - 1)
                        strVariableValue = Mid(strSplit(intPointer), intStopCharPos3 + 1, Len(strSplit(intPointer)) - Len(strVariable) + 1)
                        If booGlobalDebug = True Then Debug("strVariable = " & strVariable & " strVariableValue = " & strVariableValue)
                    End If
                    ' Names not listed below are skipped. Cases that cache a value set the control
                    ' first and then read the control back, so the field gets the value the
                    ' control holds.
                    Select Case strVariable
                        Case "MODL"
                            txtMODL.Text = strVariableValue
                        Case "FIRM"
                            txtFIRM.Text = strVariableValue
                        Case "CALW"
                            numCALW.Value = strVariableValue
                        Case "TAR0"
                            txtTAR0.Text = strVariableValue
                            ' The text converts to the field implicitly, and non-numeric text
                            ' raises an exception.
                            intTarWeight0 = txtTAR0.Text
                        Case "TAR1"
                            txtTAR1.Text = strVariableValue
                            intTarWeight1 = txtTAR1.Text
                        Case "TAR2"
                            txtTAR2.Text = strVariableValue
                            intTarWeight2 = txtTAR2.Text
                        Case "TAR3"
                            txtTAR3.Text = strVariableValue
                            intTarWeight3 = txtTAR3.Text
                        Case "TAR4"
                            txtTAR4.Text = strVariableValue
                            intTarWeight4 = txtTAR4.Text
                        Case "CAL0"
                            txtCAL0.Text = strVariableValue
                            intCalWeight0 = txtCAL0.Text
                        Case "CAL1"
                            txtCAL1.Text = strVariableValue
                            intCalWeight1 = txtCAL1.Text
                        Case "CAL2"
                            txtCAL2.Text = strVariableValue
                            intCalWeight2 = txtCAL2.Text
                        Case "CAL3"
                            txtCAL3.Text = strVariableValue
                            intCalWeight3 = txtCAL3.Text
                        Case "CAL4"
                            txtCAL4.Text = strVariableValue
                            intCalWeight4 = txtCAL4.Text
                        Case "DTBS"
                            ' The received value is stored and then scaled by 5, so a DTBS of 20
                            ' leaves intButtonDownThreshold at 100.
                            intButtonDownThreshold = strVariableValue
                            intButtonDownThreshold = intButtonDownThreshold * 5
                        Case "DBT0"
                            numDBT0.Value = strVariableValue
                            ' Array slots are one above the setting number: DBT0 fills slot 1 and
                            ' DBT4 fills slot 5, so this loop never writes slot 0.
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
                        Case "UBT0"
                            numUBT0.Value = strVariableValue
                            ' UBT values use the same one-up offset into intButtonUpThresholds.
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
                        Case "SERC"
                            ' The string converts to Boolean by Visual Basic rules: "True" or
                            ' "False" in any letter case, or a number where 0 is False and any
                            ' other value True. Other text raises an exception.
                            chkSERC.Checked = strVariableValue
                        Case "STRC"
                            chkSTRC.Checked = strVariableValue
                        Case "TTLC"
                            ' The TTLC setting drives the checkbox named chkTTLO.
                            chkTTLO.Checked = strVariableValue
                        Case "HIDC"
                            chkHIDC.Checked = strVariableValue
                        Case "TIHC"
                            chkTIHC.Checked = strVariableValue
                        Case "LEDC"
                            chkLEDC.Checked = strVariableValue
                        Case "DICH"
                            ' Same five-flag decoding as the DICH reply above, here applied to the
                            ' DICH line of the full settings list.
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
                            intSerialSpeed = strVariableValue
                            txtSerialSpeed.Text = strVariableValue
                        Case "KDEB"
                            numHIDDebounceWindow.Value = strVariableValue
                        Case "CHB0"
                            ' CInt raises an exception for non-numeric text and rounds a
                            ' fractional value to the nearest integer, with halves going to the
                            ' even number.
                            intVariableValue = CInt(strVariableValue)
                            ' The upper bound is tested on the string. Visual Basic converts it to
                            ' a number for the comparison, so "29" compares as 29 and not as text.
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                ' Letters come from adding 93, so code 4 gives Chr(97), "a", and
                                ' code 29 gives Chr(122), "z". A string plus a number is numeric
                                ' addition here.
                                cboCHB0.Text = Chr(strVariableValue + 93)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                ' Codes 30 to 38 become digits. 30 + 19 = 49 gives "1", and 38 +
                                ' 19 = 57 gives "9".
                                cboCHB0.Text = Chr(strVariableValue + 19)
                            End If
                            ' Code 39 is handled on its own because the digit run above stops at
                            ' "9". Codes below 4 or above 39 leave the combo box text unchanged.
                            If intVariableValue = 39 Then
                                cboCHB0.Text = "0"
                            End If
                        Case "CHB1"
                            intVariableValue = CInt(strVariableValue)
                            ' Same mapping as CHB0: 4 to 29 give "a" to "z", 30 to 38 give "1" to
                            ' "9", and 39 gives "0".
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboCHB1.Text = Chr(strVariableValue + 93)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboCHB1.Text = Chr(strVariableValue + 19)
                            End If
                            If intVariableValue = 39 Then
                                cboCHB1.Text = "0"
                            End If
                        Case "CHB2"
                            ' CHB2 to CHB4 repeat the same code-to-key mapping for their own combo
                            ' boxes.
                            intVariableValue = CInt(strVariableValue)
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboCHB2.Text = Chr(strVariableValue + 93)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboCHB2.Text = Chr(strVariableValue + 19)
                            End If
                            If intVariableValue = 39 Then
                                cboCHB2.Text = "0"
                            End If
                        Case "CHB3"
                            intVariableValue = CInt(strVariableValue)
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboCHB3.Text = Chr(strVariableValue + 93)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboCHB3.Text = Chr(strVariableValue + 19)
                            End If
                            If intVariableValue = 39 Then
                                cboCHB3.Text = "0"
                            End If
                        Case "CHB4"
                            intVariableValue = CInt(strVariableValue)
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboCHB4.Text = Chr(strVariableValue + 93)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboCHB4.Text = Chr(strVariableValue + 19)
                            End If
                            If intVariableValue = 39 Then
                                cboCHB4.Text = "0"
                            End If
                        Case "CHT0"
                            ' CHT0 and CHT1 use the same mapping but fill cboTTLIn1 and cboTTLIn2,
                            ' which are numbered one higher than the setting.
                            intVariableValue = CInt(strVariableValue)
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboTTLIn1.Text = Chr(strVariableValue + 93)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboTTLIn1.Text = Chr(strVariableValue + 19)
                            End If
                            If intVariableValue = 39 Then
                                cboTTLIn1.Text = "0"
                            End If
                        Case "CHT1"
                            intVariableValue = CInt(strVariableValue)
                            If intVariableValue >= 4 And strVariableValue <= 29 Then
                                cboTTLIn2.Text = Chr(strVariableValue + 93)
                            End If
                            If intVariableValue >= 30 And strVariableValue <= 38 Then
                                cboTTLIn2.Text = Chr(strVariableValue + 19)
                            End If
                            If intVariableValue = 39 Then
                                cboTTLIn2.Text = "0"
                            End If
                    End Select
                Next intPointer
            End If
            ' The cursor is restored on every tick that had data, whether or not the settings list
            ' was parsed.
            ShowCursor() 'Restore Mouse cursor
        End If
        ' This runs even when the buffer is empty, so every tick starts the hide timer.
        tmrHideProgressBar.Enabled = True 'Clear progress bar
    End Sub


End Class
