' Lets the user read, change, send and store the running settings of a connected device, with
' every command written through WC. Most handlers write one or more short command words, then arm
' tmrGetSettings; none of them waits for a reply itself. Sending writes each setting as a name
' command followed by a value command, while cmdTest_Click writes the same values to local
' configuration through SaveConfigSettings instead. Characters chosen for sockets and TTL inputs
' become small numeric codes through the same three-step mapping in both paths, so the two copies
' must change together. tmrInitialGetSettings enables or disables the interface a single time, and
' MainProgressBar and tmrHideProgressBar share the progress bar and status label.
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    '*********************************************
    '*              Settings form                *
    '*********************************************

    Private Sub cmdGetSettingsFromQUARORIX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetSettingsFromQUARORIX.Click
        ShowWaitCursor()
        ' Invalidate asks for the label to be repainted so the new status text shows while the
        ' request is going out.
        lblStatusUpdate.Text = "Retrieving settings"
        lblStatusUpdate.Invalidate()

        '*** Clear all entry controls ***
        ClearAll()

        ' The reply text and the stop flag are reset before GSET is written, so nothing from an
        ' earlier request is left in them when tmrGetSettings starts; tmrInitialGetSettings_Tick
        ' resets them the same way before its own GSET.
        strGetSettings = ""
        booGSETSTOPReceived = False
        WC("GSET")
        ' The timer is armed only after the command has been written.
        tmrGetSettings.Enabled = True


    End Sub

    Private Sub swiButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swiButton1.Click

    End Sub

    Private Sub swiButton0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swiButton0.Click

    End Sub

    Private Sub swiButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swiButton2.Click

    End Sub

    Private Sub swiButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swiButton3.Click

    End Sub

    Private Sub swiButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swiButton4.Click

    End Sub

    Private Sub cmdCAL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCAL1.Click
        WC("CAL1")
        tmrGetSettings.Enabled = True
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Button8, cmdTAR1, Button1, Button4 and Button6 each handle one channel from 0 to 4 in
        ' the same way: the TAR command goes first, then after Wait(200) the matching WEG command,
        ' and only then is the timer armed.
        WC("TAR0")
        Wait(200)
        WC("WEG0")
        tmrGetSettings.Enabled = True
    End Sub

    Private Sub cmdTAR1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTAR1.Click
        WC("TAR1")
        Wait(200)
        WC("WEG1")
        tmrGetSettings.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        WC("TAR2")
        Wait(200)
        WC("WEG2")
        tmrGetSettings.Enabled = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        WC("TAR3")
        Wait(200)
        WC("WEG3")
        tmrGetSettings.Enabled = True
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        WC("TAR4")
        Wait(200)
        WC("WEG4")
        tmrGetSettings.Enabled = True
    End Sub

    Private Sub cmdDebug2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WC("FIRM")
        tmrGetSettings.Enabled = True
    End Sub

    ''' <summary>
    ''' Blanks every text box, zeroes the numeric boxes and unticks the checkboxes, so a new GSET
    ''' fills the form starting from nothing.
    ''' </summary>
    Private Sub ClearAll()
        '*** Clear all entry controls ***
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

        chkChannel1Installed.Checked = False
        chkChannel2Installed.Checked = False
        chkChannel3Installed.Checked = False
        chkChannel4Installed.Checked = False
        chkChannel5Installed.Checked = False

        txtSerialSpeed.Text = ""
        numHIDDebounceWindow.Value = 0

        ' An emptied combo box maps to code 0 in both the send and the store paths.
        cboCHB0.Text = ""
        cboCHB1.Text = ""
        cboCHB2.Text = ""
        cboCHB3.Text = ""
        cboCHB4.Text = ""

        cboTTLIn1.Text = ""
        cboTTLIn2.Text = ""

    End Sub

    ''' <summary>
    ''' Stores the current form values in local configuration under the same names the device
    ''' commands use, instead of writing them to the device. Numbers, checkboxes and mapped
    ''' characters are all padded to four digits with ToString("0000"), so a debounce of 25 is
    ''' stored as "0025" and a ticked box as "0001". Text boxes are stored exactly as typed.
    ''' </summary>
    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        ShowWaitCursor()

        ' The port and baud rate held in strCOMPort and strBaudRate are stored first, alongside
        ' the form values.
        SaveConfigSettings("JALROTECSerialPort", strCOMPort)
        SaveConfigSettings("JALROTECBaudRate", strBaudRate)
        Dim chkCheck As Integer
        Dim intChar As Integer, strCHBConvertedValue As String

        ' numCALW is stored padded, so a value of 7 becomes "0007".
        strCHBConvertedValue = numCALW.Value.ToString("0000")
        SaveConfigSettings("CALW", strCHBConvertedValue)

        SaveConfigSettings("TAR0", "" & txtTAR0.Text)
        SaveConfigSettings("TAR1", "" & txtTAR1.Text)
        SaveConfigSettings("TAR2", "" & txtTAR2.Text)
        SaveConfigSettings("TAR3", "" & txtTAR3.Text)
        SaveConfigSettings("TAR4", "" & txtTAR4.Text)

        '*** Calibration factors ***
        SaveConfigSettings("CAL0", "" & txtCAL0.Text)
        ' Calibration text is stored as typed, with no check that it is numeric.
        SaveConfigSettings("CAL1", "" & txtCAL1.Text)
        SaveConfigSettings("CAL2", "" & txtCAL2.Text)
        SaveConfigSettings("CAL3", "" & txtCAL3.Text)
        SaveConfigSettings("CAL4", "" & txtCAL4.Text)

        '*** Debounce windows ***
        strCHBConvertedValue = numDBT0.Value.ToString("0000")
        SaveConfigSettings("DBT0", strCHBConvertedValue)
        strCHBConvertedValue = numDBT1.Value.ToString("0000")
        SaveConfigSettings("DBT1", strCHBConvertedValue)
        strCHBConvertedValue = numDBT2.Value.ToString("0000")
        SaveConfigSettings("DBT2", strCHBConvertedValue)
        strCHBConvertedValue = numDBT3.Value.ToString("0000")
        SaveConfigSettings("DBT3", strCHBConvertedValue)
        strCHBConvertedValue = numDBT4.Value.ToString("0000")
        SaveConfigSettings("DBT4", strCHBConvertedValue)

        strCHBConvertedValue = numUBT0.Value.ToString("0000")
        SaveConfigSettings("UBT0", strCHBConvertedValue)
        strCHBConvertedValue = numUBT1.Value.ToString("0000")
        SaveConfigSettings("UBT1", strCHBConvertedValue)
        strCHBConvertedValue = numUBT2.Value.ToString("0000")
        SaveConfigSettings("UBT2", strCHBConvertedValue)
        strCHBConvertedValue = numUBT3.Value.ToString("0000")
        SaveConfigSettings("UBT3", strCHBConvertedValue)
        strCHBConvertedValue = numUBT4.Value.ToString("0000")
        SaveConfigSettings("UBT4", strCHBConvertedValue)

        ' Together the two tests set chkCheck to 1 or 0. The variable is reused for every
        ' checkbox, so each pair must assign it before it is formatted.
        If Me.chkSERC.Checked = True Then
            chkCheck = 1
        End If
        If Me.chkSERC.Checked = False Then
            chkCheck = 0
        End If

        strCHBConvertedValue = chkCheck.ToString("0000")
        SaveConfigSettings("SERC", strCHBConvertedValue)

        If Me.chkTTLO.Checked = True Then
            chkCheck = 1
        End If
        If Me.chkTTLO.Checked = False Then
            chkCheck = 0
        End If
        strCHBConvertedValue = chkCheck.ToString("0000")
        ' chkTTLO is stored under the key TTLC, the same name the send handler writes for it.
        SaveConfigSettings("TTLC", strCHBConvertedValue)

        If Me.chkHIDC.Checked = True Then
            chkCheck = 1
        End If
        If Me.chkHIDC.Checked = False Then
            chkCheck = 0
        End If
        strCHBConvertedValue = chkCheck.ToString("0000")
        SaveConfigSettings("HIDC", strCHBConvertedValue)

        strCHBConvertedValue = cboCHB0.Text
        ' This is the same mapping as in the send handler, but padded: "a" gives 4 and is stored
        ' as "0004", "0" gives 39 and is stored as "0039", and an empty box stores "0000".
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        strCHBConvertedValue = intChar.ToString("0000")
        SaveConfigSettings("CHB0", strCHBConvertedValue)

        strCHBConvertedValue = cboCHB1.Text
        ' This is a copy of the CHB0 mapping. The copies here and in the send handler must stay
        ' identical, or the stored and sent codes will differ.
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        strCHBConvertedValue = intChar.ToString("0000")
        SaveConfigSettings("CHB1", strCHBConvertedValue)

        strCHBConvertedValue = cboCHB2.Text
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        strCHBConvertedValue = intChar.ToString("0000")
        SaveConfigSettings("CHB2", strCHBConvertedValue)

        strCHBConvertedValue = cboCHB3.Text
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        strCHBConvertedValue = intChar.ToString("0000")
        SaveConfigSettings("CHB3", strCHBConvertedValue)

        strCHBConvertedValue = cboCHB4.Text
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        strCHBConvertedValue = intChar.ToString("0000")
        SaveConfigSettings("CHB4", strCHBConvertedValue)

        ShowCursor()

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        WC("CAL0")
        tmrGetSettings.Enabled = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        WC("CAL3")
        tmrGetSettings.Enabled = True
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        WC("CAL4")
        tmrGetSettings.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes each running setting to the device as a pair of WC calls, its name and then its
    ''' value, in this fixed order: SERC, STRC, DBT0 to DBT4, KDEB, TTLC, HIDC, TIHC, LEDC, CHB0 to
    ''' CHB4, CHT0 and CHT1. Unlike cmdTest_Click, values are sent unpadded: a checkbox goes as "1"
    ''' or "0" and a number as its plain integer.
    ''' </summary>
    Private Sub cmdSendSettingsToQUARORIX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendSettingsToQUARORIX.Click

        Dim chkCheck As Integer
        Dim strConvertedValue, strCHBConvertedValue As String
        Dim intNum As Integer
        Dim intChar As Integer


        ShowWaitCursor()

        '*** Send any custom settings ***
        If Me.chkSERC.Checked = True Then
            chkCheck = 1
        End If
        If Me.chkSERC.Checked = False Then
            chkCheck = 0
        End If
        WC("SERC")
        ' The format "0" gives the single digit "1" or "0".
        strConvertedValue = chkCheck.ToString("0")
        WC("" & strConvertedValue)

        If Me.chkSTRC.Checked = True Then
            chkCheck = 1
        End If
        If Me.chkSTRC.Checked = False Then
            chkCheck = 0
        End If
        WC("STRC")
        strConvertedValue = chkCheck.ToString("0")
        WC("" & strConvertedValue)

        WC("DBT0")
        ' Convert.ToInt32 on a Decimal rounds a midpoint to the nearest even integer, so 2.5 would
        ' be sent as 2 and 3.5 as 4. Whole values pass through unchanged.
        intNum = Convert.ToInt32(Me.numDBT0.Value)
        strConvertedValue = intNum.ToString
        WC("" & strConvertedValue)

        WC("DBT1")
        intNum = Convert.ToInt32(Me.numDBT1.Value)
        strConvertedValue = intNum.ToString
        WC("" & strConvertedValue)

        WC("DBT2")
        intNum = Convert.ToInt32(Me.numDBT2.Value)
        strConvertedValue = intNum.ToString
        WC("" & strConvertedValue)

        WC("DBT3")
        intNum = Convert.ToInt32(Me.numDBT3.Value)
        strConvertedValue = intNum.ToString
        WC("" & strConvertedValue)

        WC("DBT4")
        intNum = Convert.ToInt32(Me.numDBT4.Value)
        strConvertedValue = intNum.ToString
        WC("" & strConvertedValue)

        WC("KDEB")
        ' KDEB takes one value from numHIDDebounceWindow rather than one value per channel.
        intNum = Convert.ToInt32(Me.numHIDDebounceWindow.Value)
        strConvertedValue = intNum.ToString
        WC("" & strConvertedValue)

        If Me.chkTTLO.Checked = True Then
            chkCheck = 1
        End If
        If Me.chkTTLO.Checked = False Then
            chkCheck = 0
        End If
        WC("TTLC")
        strConvertedValue = chkCheck.ToString("0")
        WC("" & strConvertedValue)

        If Me.chkHIDC.Checked = True Then
            chkCheck = 1
        End If
        If Me.chkHIDC.Checked = False Then
            chkCheck = 0
        End If
        WC("HIDC")
        strConvertedValue = chkCheck.ToString("0")
        WC("" & strConvertedValue)

        If Me.chkTIHC.Checked = True Then
            chkCheck = 1
        End If
        If Me.chkTIHC.Checked = False Then
            chkCheck = 0
        End If
        WC("TIHC")
        strConvertedValue = chkCheck.ToString("0")
        WC("" & strConvertedValue)

        If Me.chkLEDC.Checked = True Then
            chkCheck = 1
        End If
        If Me.chkLEDC.Checked = False Then
            chkCheck = 0
        End If
        WC("LEDC")
        strConvertedValue = chkCheck.ToString("0")
        WC("" & strConvertedValue)


        '*** Socket designation (CHB) ***
        '*** CHB0
        strCHBConvertedValue = cboCHB0.Text
        ' Only the first character of the box is used, and an empty box is sent as 0, no key,
        ' because Asc raises an error on an empty string. Lowercase codes 97 to 123 drop by 93, so
        ' "a" becomes 4. Digits "1" to "9" (49 to 57) drop by 19, so "1" becomes 30, and "0" (48)
        ' becomes 39. Any other character is sent as its own code, so "A" stays 65.
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        ' The three tests cannot chain, because a shifted letter lands on 4 to 30 and a shifted
        ' digit on 30 to 38, and neither range is matched by a later test.
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        ' ToString with no format sends the code without padding, so "a" goes out as "4".
        strCHBConvertedValue = intChar.ToString
        WC("CHB0")
        WC("" & strCHBConvertedValue)

        '*** CHB1
        strCHBConvertedValue = cboCHB1.Text
        ' This repeats the CHB0 mapping for the next box. Any change to the mapping has to be made
        ' in every copy here and in cmdTest_Click.
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        strCHBConvertedValue = intChar.ToString
        WC("CHB1")
        WC("" & strCHBConvertedValue)

        '*** CHB2
        strCHBConvertedValue = cboCHB2.Text
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        strCHBConvertedValue = intChar.ToString
        WC("CHB2")
        WC("" & strCHBConvertedValue)

        '*** CHB3
        strCHBConvertedValue = cboCHB3.Text
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        strCHBConvertedValue = intChar.ToString
        WC("CHB3")
        WC("" & strCHBConvertedValue)

        '*** CHB4
        strCHBConvertedValue = cboCHB4.Text
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        strCHBConvertedValue = intChar.ToString
        WC("CHB4")
        WC("" & strCHBConvertedValue)

        'TTL designation (TT0)
        '*** TTL(TT0) Input 1
        strCHBConvertedValue = Me.cboTTLIn1.Text
        ' The TTL inputs use the same character mapping, but they are sent under CHT0 and CHT1.
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        strCHBConvertedValue = intChar.ToString
        WC("CHT0")
        WC("" & strCHBConvertedValue)

        '*** TTL(TT1) Input 2
        strCHBConvertedValue = Me.cboTTLIn2.Text
        If strCHBConvertedValue = "" Then intChar = 0 Else intChar = Asc(strCHBConvertedValue)
        If intChar >= 97 And intChar <= 123 Then
            intChar = intChar - 93
        End If
        If intChar >= 49 And intChar <= 57 Then
            intChar = intChar - 19
        End If
        If intChar = 48 Then
            intChar = 39
        End If
        strCHBConvertedValue = intChar.ToString
        WC("CHT1")
        WC("" & strCHBConvertedValue)

        ShowCursor()

        ' The message appears as soon as the last value has been written. No reply from the device
        ' is checked first.
        MessageBox.Show("Settings sent to QUARORIX as running settings. These have not been saved as power-on defaults until you click on Save", "Configuration", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' The confirmation is shown straight after LOAD is written and the timer armed, so it appears
    ''' before anything the device sends back has been handled.
    ''' </summary>
    Private Sub cmdLoadPowerOnDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadPowerOnDefaults.Click
        ShowWaitCursor()

        WC("LOAD")
        tmrGetSettings.Enabled = True

        ShowCursor()
        MessageBox.Show("Power-on settings loaded QUARORIX", "Configuration", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cmdSaveAsPowerOnDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveAsPowerOnDefaults.Click
        ShowWaitCursor()

        ' SAVE is a single command word with no value, and it stores whatever the device is
        ' currently running.
        WC("SAVE")

        tmrGetSettings.Enabled = True
        ShowCursor()
        MessageBox.Show("Settings saved to QUARORIX as power-on settings", "Configuration", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cmdResetToFactoryDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetToFactoryDefaults.Click
        ShowWaitCursor()

        ' As with LOAD and SAVE, the message follows the write at once, not a reply.
        WC("FACT")
        tmrGetSettings.Enabled = True
        ShowCursor()
        MessageBox.Show("Factory defaults have been loaded and are now running. These can be modified and then saved as power-on defaults.", "Configuration", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Turns off the five device command buttons and both group boxes, which also disables every
    ''' control inside the boxes. DoEvents lets the change repaint at once.
    ''' </summary>
    Public Sub Disable_Interface()
        cmdResetToFactoryDefaults.Enabled = False
        cmdGetSettingsFromQUARORIX.Enabled = False
        cmdSendSettingsToQUARORIX.Enabled = False
        cmdLoadPowerOnDefaults.Enabled = False
        cmdSaveAsPowerOnDefaults.Enabled = False
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Mirrors Disable_Interface exactly, so calling both leaves the form as it started.
    ''' </summary>
    Public Sub Enable_Interface()
        cmdResetToFactoryDefaults.Enabled = True
        cmdGetSettingsFromQUARORIX.Enabled = True
        cmdSendSettingsToQUARORIX.Enabled = True
        cmdLoadPowerOnDefaults.Enabled = True
        cmdSaveAsPowerOnDefaults.Enabled = True
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs its check a single time, because the timer is switched off in both branches. When
    ''' connected, it enables the interface and requests the settings; otherwise it disables the
    ''' interface and reports the error.
    ''' </summary>
    Private Sub tmrInitialGetSettings_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrInitialGetSettings.Tick
        ' The interface is enabled before GSET is written, so the controls are live while the
        ' reply is awaited.
        If booCOMPortOrJALROTECConnected = True Then
            Enable_Interface()

            ' The timer is stopped before the slow writes and the one-second wait, so the handler
            ' cannot be re-entered while they run.
            tmrInitialGetSettings.Enabled = False
            lblStatusUpdate.Text = "Retrieving settings"
            lblStatusUpdate.Invalidate()
            strGetSettings = ""
            booGSETSTOPReceived = False
            WC("X") ' This was inserted to trigger the JALROTEC to send the GSET; STOP empty response. A bug exists where GSET; is quiet not sent if text exists in the output buffer of the JALROTEC
            Wait(1000)
            WC("GSET")
            tmrGetSettings.Enabled = True

        End If

        ' Stopping the timer here as well covers the not-connected branch, which does not stop it
        ' anywhere else.
        tmrInitialGetSettings.Enabled = False
        ' The cursor is reset in both branches, undoing any wait cursor shown earlier.
        Me.UseWaitCursor = False
        Me.Cursor = Cursors.Default

        If booCOMPortOrJALROTECConnected = False Then
            Disable_Interface()
            MessageBox.Show("Cannot retrieve currently running settings as not connected to the QUARORIX." & vbNewLine & vbNewLine & "Ensure you are connected to the QUARORIX before trying again.", "Configuration & Running Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Each switch writes its WEG command on mouse down, not on click, so the command goes out as
    ''' soon as the button is pressed.
    ''' </summary>
    Private Sub swiButton0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swiButton0.MouseDown
        WC("WEG0")
        tmrGetSettings.Enabled = True

    End Sub

    Private Sub swiButton1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swiButton1.MouseDown
        WC("WEG1")
        tmrGetSettings.Enabled = True

    End Sub

    Private Sub swiButton2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swiButton2.MouseDown
        WC("WEG2")
        tmrGetSettings.Enabled = True

    End Sub

    Private Sub swiButton3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swiButton3.MouseDown
        WC("WEG3")
        tmrGetSettings.Enabled = True

    End Sub

    Private Sub swiButton4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swiButton4.MouseDown
        WC("WEG4")
        tmrGetSettings.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows progress on the bar in steps of 5 percent. The parameters have no declared type, so
    ''' they are Object and the division is late-bound. Example: 37 of 200 gives Int(18.5) = 18,
    ''' which falls in the range 16 To 20 and shows 20.
    ''' </summary>
    Public Sub MainProgressBar(ByVal lngProgressValue, ByVal lngProgressOutOf)

        ' A zero for either value leaves the bar untouched. This avoids dividing by zero and means
        ' a count of 0 never moves the bar.
        If lngProgressValue <> 0 And lngProgressOutOf <> 0 Then
            intProgressPercentage = Int((lngProgressValue / lngProgressOutOf) * 100)

            ' A percentage equal to the last one skips the redraw and DoEvents, and anything over
            ' 100 is ignored. A negative percentage matches no Case, so the bar keeps its value
            ' while that percentage is still recorded as the last one.
            If intProgressPercentageLastVal <> intProgressPercentage And intProgressPercentage <= 100 Then
                Select Case intProgressPercentage
                    ' Each range rounds up to the next multiple of 5, so 1 percent already shows 5
                    ' and 96 shows 100.
                    Case 0 To 5
                        prgProgressBar.Value = 5
                    Case 6 To 10
                        prgProgressBar.Value = 10
                    Case 11 To 15
                        prgProgressBar.Value = 15
                    Case 16 To 20
                        prgProgressBar.Value = 20
                    Case 21 To 25
                        prgProgressBar.Value = 25
                    Case 26 To 30
                        prgProgressBar.Value = 30
                    Case 31 To 35
                        prgProgressBar.Value = 35
                    Case 36 To 40
                        prgProgressBar.Value = 40
                    Case 41 To 45
                        prgProgressBar.Value = 45
                    Case 46 To 50
                        prgProgressBar.Value = 50
                    Case 51 To 55
                        prgProgressBar.Value = 55
                    Case 56 To 60
                        prgProgressBar.Value = 60
                    Case 61 To 65
                        prgProgressBar.Value = 65
                    Case 66 To 70
                        prgProgressBar.Value = 70
                    Case 71 To 75
                        prgProgressBar.Value = 75
                    Case 76 To 80
                        prgProgressBar.Value = 80
                    Case 81 To 85
                        prgProgressBar.Value = 85
                    Case 86 To 90
                        prgProgressBar.Value = 90
                    Case 91 To 95
                        prgProgressBar.Value = 95
                    Case 96 To 100
                        prgProgressBar.Value = 100
                End Select
                intProgressPercentageLastVal = intProgressPercentage
                prgProgressBar.Invalidate()
                ' DoEvents lets the bar repaint even while the caller keeps the interface thread
                ' busy.
                System.Windows.Forms.Application.DoEvents()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works as a one-shot: the timer disables itself first, then empties the bar and sets the
    ''' status back to Ready.
    ''' </summary>
    Private Sub tmrHideProgressBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrHideProgressBar.Tick
        tmrHideProgressBar.Enabled = False
        prgProgressBar.Value = 0
        prgProgressBar.Invalidate()
        lblStatusUpdate.Text = "Ready"
        lblStatusUpdate.Invalidate()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub swiButton0_StateChanged(ByVal sender As System.Object, ByVal e As NationalInstruments.UI.ActionEventArgs) Handles swiButton0.StateChanged
    End Sub

    ''' <summary>
    ''' Sends each non-empty line of txtSendAllSettings to the device as a command, in order, and
    ''' moves the bar on by one per line. The lines are compacted in place first, then written one
    ''' at a time with no reply awaited between them.
    ''' </summary>
    Private Sub cmdSendAllSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendAllSettings.Click
        Dim intCount As Integer
        Dim intCount2 As Integer
        Dim strSendAllSettingsValues() As String


        ' Lines typed into the box end in LF alone under Mono, and in CR LF under Windows.
        strSendAllSettingsValues = Split(Replace(txtSendAllSettings.Text, vbCr, ""), vbLf)
        ' intCount2 holds the index of the last kept line. If every line is empty it stays at -1,
        ' ReDim Preserve gives an empty array, and the send loop runs zero times.
        intCount2 = -1

        ShowWaitCursor()
        ' Maximum is set from the raw line count, which is never less than the number of non-empty
        ' lines kept, so the index used as Value below never passes Maximum. Four lines ending in
        ' a line break split into five elements and give a Maximum of 4.
        prgProgressBar.Maximum = strSendAllSettingsValues.Length - 1


        '*** Clear any empty lines from the control's values ***
        For intCount = 0 To strSendAllSettingsValues.Length - 1
            ' Example: the lines "A", "", "B" and "" compact to "A", "B", leaving intCount2 at 1.
            If strSendAllSettingsValues(intCount) <> "" Then
                intCount2 = intCount2 + 1
                ' This copy never overwrites a line still to be read, because intCount2 is never
                ' greater than intCount.
                strSendAllSettingsValues(intCount2) = strSendAllSettingsValues(intCount)
            End If
        Next
        ReDim Preserve strSendAllSettingsValues(intCount2)


        lblStatusUpdate.Text = "Sending factory default values"
        lblStatusUpdate.Invalidate()

        '*** Send all commands in array ***
        For intCount = 0 To intCount2
            ' The index of the line goes straight into Value, so the bar reaches intCount2 of the
            ' Maximum set earlier and may stop short of full when lines were dropped.
            prgProgressBar.Value = intCount
            ' Each line is sent exactly as typed, with no checking or splitting into a name and a
            ' value.
            WC("" & strSendAllSettingsValues(intCount))
            ' The same text is passed to Debug after it has been written.
            Debug(strSendAllSettingsValues(intCount))
        Next

        lblStatusUpdate.Text = "Ready"
        lblStatusUpdate.Invalidate()
        ShowCursor()

        ' This box only means every line has been written.
        MsgBox("Done", MsgBoxStyle.Information)
        ' The bar returns to 0 only after the Done box is closed, and to the percentage scale that
        ' MainProgressBar sets values on.
        prgProgressBar.Value = 0
        prgProgressBar.Maximum = 100

    End Sub
End Class
