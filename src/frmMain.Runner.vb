' Drives the serial device from the main form: it resynchronises the device, requests its
' settings, starts and stops PSL recordings from a polled control file, and handles several menu
' actions. Most device exchanges follow one pattern: drain pending input and clear the buffer
' strings, write a command ending in vbCrLf, then pause with Wait and Application.DoEvents so the
' UI keeps painting. The Runner button toggles tmrRunner. On each tick it reads a filename and a
' boolean from a text file. The shared flags booPSLFileRecording and booPSLFileStopped carry the
' recording state from tick to tick. The file also holds a base-36 codec, handlers for process
' priority, and a threshold switch.
Option Explicit On
Imports System
Imports System.IO.Ports
Imports System.Text
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Imaging
Imports System.Security.AccessControl
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Drawing.Printing
Imports System.IO
Imports System.Threading


Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs the resync sequence twice when connected, then asks for settings twice with GSET
	''' whether connected or not. The first pass also sends two bare line endings before the X
	''' commands. Each GSET is preceded by emptying strGetSettings and clearing booGSETSTOPReceived,
	''' then followed by enabling tmrGetSettings, so the timer always starts from an empty
	''' collection.
	''' </summary>
	Private Sub GetRunningSettings()

		If (booCOMPortOrJALROTECConnected = True) Then

			' Pending input is read and the driver buffer discarded, and both accumulator strings
			' are emptied, so stale bytes are not mixed into the replies to the commands that
			' follow.
			ReadWaiting()
			comPort.DiscardInBuffer()
			strBufferCompleteData = ""
			strBuffer = ""

			System.Windows.Forms.Application.DoEvents()

			WriteCOM(vbCrLf)

			Wait(intSerialSendDelay)

			WriteCOM(vbCrLf)

			Wait(intSerialSendDelay)

			System.Windows.Forms.Application.DoEvents()

			' X is sent twice with a send delay after each. Only the first send is recorded in
			' booSentFromTerminal and strLastCommandSent.
			txtSend2.Text = "X"
			booSentFromTerminal = True
			strLastCommandSent = txtSend2.Text
			WriteCOM(txtSend2.Text + vbCrLf)
			Wait(intSerialSendDelay)

			txtSend2.Text = "X"
			WriteCOM(txtSend2.Text + vbCrLf)
			Wait(intSerialSendDelay)

			' The buffers are drained again after the X pair, so whatever the device echoed to
			' them is dropped before CONN is sent.
			ReadWaiting()
			comPort.DiscardInBuffer()
			strBufferCompleteData = ""
			strBuffer = ""

			System.Windows.Forms.Application.DoEvents()

			txtSend2.Text = "CONN"
			WriteCOM(txtSend2.Text + vbCrLf)

			System.Windows.Forms.Application.DoEvents()

			Wait(intSerialSendDelay)

			System.Windows.Forms.Application.DoEvents()

			txtSend2.Text = ""

			txtSend2.Focus()

		End If

		' Focus goes back to the keyboard capture box after the terminal box was used for the
		' command text.
		txtKeyBoardHID.Focus()

		Wait(100)

		If (booCOMPortOrJALROTECConnected = True) Then

			ReadWaiting()
			comPort.DiscardInBuffer()
			strBufferCompleteData = ""
			strBuffer = ""

			System.Windows.Forms.Application.DoEvents()

			txtSend2.Text = "X"
			booSentFromTerminal = True
			strLastCommandSent = txtSend2.Text
			WriteCOM(txtSend2.Text + vbCrLf)
			Wait(intSerialSendDelay)

			txtSend2.Text = "X"
			WriteCOM(txtSend2.Text + vbCrLf)
			Wait(intSerialSendDelay)

			ReadWaiting()
			comPort.DiscardInBuffer()
			strBufferCompleteData = ""
			strBuffer = ""

			System.Windows.Forms.Application.DoEvents()

			txtSend2.Text = "CONN"
			WriteCOM(txtSend2.Text + vbCrLf)

			System.Windows.Forms.Application.DoEvents()

			Wait(intSerialSendDelay)

			System.Windows.Forms.Application.DoEvents()

			txtSend2.Text = ""

			txtSend2.Focus()

		End If

		txtKeyBoardHID.Focus()

		Wait(100)

		' The accumulator and stop flag are reset before each GSET, so the second request does not
		' append to the first one's text.
		strGetSettings = ""

		booGSETSTOPReceived = False

		WC("GSET")

		tmrGetSettings.Enabled = True

		Wait(100)

		strGetSettings = ""

		booGSETSTOPReceived = False

		WC("GSET")

		tmrGetSettings.Enabled = True

	End Sub

	Private Sub GetRunningSettings_OLD()

	End Sub

	Private Sub GetRunningSettings_BUST()

	End Sub


	Private Sub ClearAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllToolStripMenuItem.Click

		ClearAllViews()

	End Sub

	Private Sub ShowDebugWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowDebugWindowToolStripMenuItem.Click

		frmDebugWindow.Show()

		' The window is placed at fixed desktop pixel coordinates, independent of where this form
		' is.
		frmDebugWindow.SetDesktopLocation(2185, 1140)

	End Sub

	Private Sub cmdDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDebug.Click

		frmTimeLockMDI.Show()

	End Sub

	''' <summary>
	''' Converts between Long values and base-36 digit strings using 0–9 then A–Z. For example, 71
	''' encodes to "1Z", and "1z" decodes back to 71.
	''' </summary>
	Public Class Base36

		' ::: Base36 ::: code to convert from decimal to 36 based encoding :::
		Private Const Chars As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"

		''' <summary>
		''' Digits are produced least significant first and pushed onto a stack, so the stack's pop
		''' order gives the most significant digit first. Worked example for 71: 71 Mod 36 = 35
		''' gives 'Z', 71 \ 36 = 1, 1 Mod 36 = 1 gives '1', so the result is "1Z". An argument of 0
		''' skips the loop and returns an empty string.
		''' </summary>
		Public Shared Function Encode(ByVal arg As Long) As String

			Dim charsArray() As Char = Chars.ToCharArray()
			Dim tempArray As Stack(Of Char) = New Stack(Of Char)()

			While (arg <> 0)

				tempArray.Push(charsArray(CInt(arg Mod 36)))
				arg \= 36

			End While

			Return New String(tempArray.ToArray())

		End Function

		Public Shared Function Decode(ByVal arg As String) As Long

			Dim _val As Long = 0
			Dim i As Int32 = 0

			' The input is upper-cased so lowercase letters decode the same as uppercase. It is
			' reversed so that i is the place index of each digit. 36 ^ i is a Double and is
			' converted to Int64 before the multiply. Example: "1Z" gives 35·1 + 1·36 = 71.
			For Each c As Char In (arg.ToUpper()).Reverse()

				_val += Chars.IndexOf(c) * CType((36 ^ i), Int64)
				i += 1

			Next

			Return _val

		End Function

	End Class

	Private Sub cmdCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheck.Click

		' Stores the current local time, down to milliseconds, as text, then beeps to confirm.
		datTodaysDate = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss.fff tt")

		Beep()

	End Sub

	''' <summary>
	''' When the device is connected, the Runner button switches tmrRunner on or off. Red with a
	''' lime LED means force mode; orange means runner mode. Lime on the button itself is set by the
	''' tick once a recording starts. When the device is not connected, the timer is left alone and
	''' only a warning naming strCOMPort is shown.
	''' </summary>
	Private Sub ToolStripButtonRunner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRunner.Click

		If (booCOMPortOrJALROTECConnected = True) Then

			If tmrRunner.Enabled = True Then

				' Disable runner

				tmrRunner.Enabled = False

				ToolStripButtonRunner.BackColor = Color.Red

				ledMode.OnColor = Color.Lime

				ledMode.Value = True

				txtMode.Text = "Force mode"

			Else

				' Enable runner

				tmrRunner.Enabled = True

				ToolStripButtonRunner.BackColor = Color.Orange

				ledMode.OnColor = Color.Orange

				ledMode.Value = True

				txtMode.Text = "Runner mode"

			End If

		Else

			strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf & "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."

			MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Warning)

		End If

	End Sub

	Private Sub tmrRunner_Tick(sender As System.Object, e As System.EventArgs) Handles tmrRunner.Tick

		' The control file's folder is rebuilt from the startup path on every tick, with a
		' trailing backslash so the filename can be appended.
		strRunnerPath = System.Windows.Forms.Application.StartupPath & "\"

		' The control file is reopened on every tick, so it can be changed while the timer runs.
		' Until it exists in the startup folder, the tick does nothing.
		If My.Computer.FileSystem.FileExists(strRunnerPath & "QUARORIX_runner.txt") = False Then Exit Sub

		' The file's first line is the PSL output path and its second line is the recording flag
		' as text accepted by CBool.
		fileRunner = My.Computer.FileSystem.OpenTextFileReader(strRunnerPath & "QUARORIX_runner.txt")

		' Finally closes the reader even if CBool throws on unreadable text, so the file is never
		' left open while the timer keeps running.
		Try
		strRecordPSLFilename = fileRunner.ReadLine()

		booRunnerPSLActive = CBool(fileRunner.ReadLine)

		Finally
		fileRunner.Close()

		fileRunner.Dispose()
		End Try

		' Should we start the PSL file recording?

		If booRunnerPSLActive = True And booPSLFileRecording = False Then

			intRawSampleCounter = 0

			Me.Cursor = Cursors.AppStarting

			' Set app title to filename

			' Get just the filename

			intLastBackslash = InStrRev(strRecordPSLFilename, "\")

			' The title uses only the text after the last backslash. Example: "C:\data\run1.psl"
			' has its last backslash at position 8 of 16, so Right takes 8 characters and gives
			' "run1.psl".
			If (intLastBackslash <> 0) Then

				strShortPSLFilename = Microsoft.VisualBasic.Right(strRecordPSLFilename, Len(strRecordPSLFilename) - intLastBackslash)

			End If

			Me.Text = "JALROTEC Pressure Sensitive URP Configuration Utility - " & strShortPSLFilename

			' Without a backslash, strShortPSLFilename is not updated and may still hold an
			' earlier name, so the title is overwritten with the whole path.
			If (intLastBackslash = 0) Then

				Me.Text = "JALROTEC Pressure Sensitive URP Configuration Utility - " & strRecordPSLFilename

			End If

			ToolStripButtonRunner.BackColor = Color.Lime

			ledMode.OnColor = Color.Lime

			ledMode.Value = True

			booPSLFileChoosen = True

			System.Windows.Forms.Application.DoEvents()

			' Before RUNE, blank lines and an X are sent with a fixed 100 ms pause plus the send
			' delay between each. Only X and RUNE are recorded as last command.
			If (booCOMPortOrJALROTECConnected = True) Then

				Wait(100)

				txtSend2.Text = ""

				WriteCOM(txtSend2.Text + vbCrLf)

				System.Windows.Forms.Application.DoEvents()

				Wait(intSerialSendDelay)

				Wait(100)

				txtSend2.Text = "X"
				booSentFromTerminal = True
				strLastCommandSent = txtSend2.Text
				WriteCOM(txtSend2.Text + vbCrLf)
				Wait(intSerialSendDelay)

				Wait(100)

				txtSend2.Text = ""

				WriteCOM(txtSend2.Text + vbCrLf)

				System.Windows.Forms.Application.DoEvents()

				Wait(intSerialSendDelay)

				Wait(100)

				txtSend2.Text = "RUNE"
				booSentFromTerminal = True
				strLastCommandSent = txtSend2.Text
				WriteCOM(txtSend2.Text + vbCrLf)
				Wait(intSerialSendDelay)

				txtSend2.Text = ""

				txtSend2.Focus()

				System.Windows.Forms.Application.DoEvents()

			End If

			' Create a new PSL file and record script setup

			file = My.Computer.FileSystem.OpenTextFileWriter(strRecordPSLFilename, False)

			file.WriteLine("[Model]")
			file.WriteLine(txtMODL.Text)

			file.WriteLine("[Buttons Installed]")
			file.WriteLine(chkChannel1Installed.Checked & ", " & chkChannel2Installed.Checked & ", " & chkChannel3Installed.Checked & ", " & chkChannel4Installed.Checked & ", " & chkChannel5Installed.Checked)

			file.WriteLine("[Firmware]")
			file.WriteLine(txtFIRM.Text)

			file.WriteLine("[Serial Speed]")
			file.WriteLine(txtSerialSpeed.Text)

			file.WriteLine("[Stream Constantly]")
			file.WriteLine("" & chkSTRC.Checked)

			file.WriteLine("[Stream When Threshold Reached]")
			file.WriteLine("" & chkSERC.Checked)

			file.WriteLine("[Button Down Thresholds]")
			file.WriteLine(numDBT0.Text & ", " & numDBT1.Text & ", " & numDBT2.Text & ", " & numDBT3.Text & ", " & numDBT4.Text)

			file.WriteLine("[Button Up Thresholds]")
			file.WriteLine(numUBT0.Text & ", " & numUBT1.Text & ", " & numUBT2.Text & ", " & numUBT3.Text & ", " & numUBT4.Text)

			file.WriteLine("[TTL Event Mark When Threshold Reached]")
			file.WriteLine("" & chkTTLO.Checked)

			file.WriteLine("[Individual LEDS On When Threshold Reached]")
			file.WriteLine("" & chkLEDC.Checked)

			file.WriteLine("[Type Keystroke When Button Threshold Reached]")
			file.WriteLine("" & chkHIDC.Checked)

			file.WriteLine("[Keyboard Characters Debouncing Window]")
			file.WriteLine("" & numHIDDebounceWindow.Value)

			file.WriteLine("[Keyboard Characters To Type When Button Threshold Reached]")
			file.WriteLine(cboCHB0.Text & ", " & cboCHB1.Text & ", " & cboCHB2.Text & ", " & cboCHB3.Text & ", " & cboCHB4.Text)

			file.WriteLine("[Type Keystroke For TTL Ins]")
			file.WriteLine("" & chkTIHC.Checked)

			file.WriteLine("[Keyboard Characters To Type When TTL In Onset]")
			file.WriteLine(cboTTLIn1.Text & ", " & cboTTLIn2.Text)

			file.WriteLine("[Calibration Weight]")
			file.WriteLine("" & numCALW.Value)

			file.WriteLine("[Tare Values For Each Button]")
			file.WriteLine(txtTAR0.Text & ", " & txtTAR1.Text & ", " & txtTAR2.Text & ", " & txtTAR3.Text & ", " & txtTAR4.Text)

			file.WriteLine("[Calibration Values For Each Button]")
			file.WriteLine(txtCAL0.Text & ", " & txtCAL1.Text & ", " & txtCAL2.Text & ", " & txtCAL3.Text & ", " & txtCAL4.Text)


			' [START] ends the header. Data written to the file after it belongs to the recording.
			file.WriteLine("[START]")

			' The header is flushed to disk before recording is enabled.
			file.Flush()

			' Get the time

			QueryPerformanceCounter(Ctr1)

			' Enable the recording

			booPSLFileRecording = True

			booPSLFileStopped = False

			System.Windows.Forms.Application.DoEvents()

		End If

		' Should we stop the PSL file recording?

		If booRunnerPSLActive = False And booPSLFileRecording = True Then

			Me.Cursor = Cursors.Default

			booPSLFileStopped = True

			' X and a bare line ending are sent, then input is drained and the buffers cleared, so
			' nothing left over from the run stays in the buffers.
			If (booCOMPortOrJALROTECConnected = True) Then

				txtSend2.Text = "X"
				booSentFromTerminal = True
				strLastCommandSent = txtSend2.Text
				WriteCOM(txtSend2.Text + vbCrLf)
				Wait(intSerialSendDelay)

				WriteCOM(vbCrLf)

				Wait(intSerialSendDelay)

				ReadWaiting()
				comPort.DiscardInBuffer()
				strBufferCompleteData = ""
				strBuffer = ""

				System.Windows.Forms.Application.DoEvents()

				txtSend2.Text = ""

				txtSend2.Focus()

				ledMode.OnColor = Color.Orange

				ledMode.Value = True

				txtMode.Text = "Command mode"

				System.Windows.Forms.Application.DoEvents()

			End If

			txtKeyBoardHID.Focus()

			' Change app title back to default

			Me.Text = "JALROTEC Pressure Sensitive URP Configuration Utility"

			booPSLFileChoosen = False

			ToolStripButtonRunner.BackColor = Color.Red

			ledMode.OnColor = Color.Lime

			ledMode.Value = True

			txtMode.Text = "Force mode"

			System.Windows.Forms.Application.DoEvents()

		End If

	End Sub

	''' <summary>
	''' Each priority handler unchecks the other three items; the clicked item's own check state is
	''' not set here. The Low item maps to BelowNormal.
	''' </summary>
	Private Sub HighToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighToolStripMenuItem.Click

		RealtimeToolStripMenuItem.Checked = False
		NormalToolStripMenuItem.Checked = False
		LowToolStripMenuItem.Checked = False

		Dim prs As Process = Process.GetCurrentProcess()
		prs.PriorityClass = ProcessPriorityClass.High

	End Sub

	Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click

		RealtimeToolStripMenuItem.Checked = False
		HighToolStripMenuItem.Checked = False
		LowToolStripMenuItem.Checked = False

		Dim prs As Process = Process.GetCurrentProcess()
		prs.PriorityClass = ProcessPriorityClass.Normal

	End Sub

	Private Sub RealtimeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RealtimeToolStripMenuItem.Click

		HighToolStripMenuItem.Checked = False
		NormalToolStripMenuItem.Checked = False
		LowToolStripMenuItem.Checked = False

		Dim prs As Process = Process.GetCurrentProcess()
		' Windows grants RealTime only with sufficient privilege; otherwise the process gets High.
		prs.PriorityClass = ProcessPriorityClass.RealTime

	End Sub

	Private Sub LowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowToolStripMenuItem.Click

		RealtimeToolStripMenuItem.Checked = False
		HighToolStripMenuItem.Checked = False
		NormalToolStripMenuItem.Checked = False

		Dim prs As Process = Process.GetCurrentProcess()
		prs.PriorityClass = ProcessPriorityClass.BelowNormal

	End Sub

	Private Sub ToolStripButtonTimeLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTimeLock.Click

		frmTimeLockMDI.Show()

	End Sub

	Private Sub frmMain_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize

	End Sub

	Public Delegate Sub SetTextCallback(ByVal [text] As String)

	''' <summary>
	''' While the main form is disabled, X is sent, then a 500 ms pause follows, then MODL. The form
	''' is enabled again afterwards.
	''' </summary>
	Private Sub ModelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelToolStripMenuItem.Click

		If (booCOMPortOrJALROTECConnected = True) Then

			Disable_Main()

			txtSend2.Text = "X"
			booSentFromTerminal = True
			strLastCommandSent = txtSend2.Text
			WriteCOM(txtSend2.Text + vbCrLf)
			Wait(intSerialSendDelay)

			Wait(500)

			txtSend2.Text = "MODL"
			booSentFromTerminal = True
			strLastCommandSent = txtSend2.Text
			WriteCOM(txtSend2.Text + vbCrLf)
			Wait(intSerialSendDelay)

			Enable_Main()

		Else

			strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf & "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."

			MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Warning)

		End If

	End Sub

	Private Sub FirmwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirmwareToolStripMenuItem.Click

		If (booCOMPortOrJALROTECConnected = True) Then

			Disable_Main()

			txtSend2.Text = "X"
			booSentFromTerminal = True
			strLastCommandSent = txtSend2.Text
			WriteCOM(txtSend2.Text + vbCrLf)
			Wait(intSerialSendDelay)

			Wait(500)

			txtSend2.Text = "FIRM"
			booSentFromTerminal = True
			strLastCommandSent = txtSend2.Text
			WriteCOM(txtSend2.Text + vbCrLf)
			Wait(intSerialSendDelay)

			' The extra 1000 ms gives the firmware reply time to arrive before the form is enabled
			' again.
			Wait(1000)

			Enable_Main()

		Else

			strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf & "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."

			MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Warning)

		End If

	End Sub

	Private Sub CopyAllSettingsToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAllSettingsToClipboardToolStripMenuItem.Click

		Disable_Main()

		' booCopyGSETtoClipboard is set and the GSET text and stop flag are cleared before the
		' request goes out, so the reply is collected into an empty strGetSettings.
		booCopyGSETtoClipboard = True
		strGetSettings = ""
		booGSETSTOPReceived = False

		' Checks the menu item that shows all received RX data.
		ShowAllReceivedRXDataToolStripMenuItem.Checked = True

		txtSend2.Text = "X"
		booSentFromTerminal = True
		strLastCommandSent = txtSend2.Text
		WriteCOM(txtSend2.Text + vbCrLf)
		Wait(intSerialSendDelay)

		Wait(500)

		txtSend2.Text = "GSET"
		booSentFromTerminal = True
		strLastCommandSent = txtSend2.Text
		WriteCOM(txtSend2.Text + vbCrLf)
		Wait(intSerialSendDelay)

		rtbSerialReceived.Invalidate()

		Enable_Main()

	End Sub

	Private Sub chkViewAllRXData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewAllRXData.Click

	End Sub

	Private Sub chkShowWhenStreaming_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkShowWhenStreaming.CheckedChanged

		' When checked, the down thresholds at indices 1–5 are zeroed. When unchecked, they are
		' restored from numDBT0–numDBT4, so index n takes the value of numDBT(n−1). CInt rounds
		' the Decimal values to the nearest whole number.
		If (chkShowWhenStreaming.Checked = True) Then

			intButtonDownThresholds(1) = 0

			intButtonDownThresholds(2) = 0

			intButtonDownThresholds(3) = 0

			intButtonDownThresholds(4) = 0

			intButtonDownThresholds(5) = 0

			strMessageText = "When showing all data and not just when thresholds are reached will cause buttons to jitter as there will be some natural fluctuation due to the high speed of sampling and the sensitivity of the sensors." & vbCr & vbCrLf & "Use with caution as this may case App instability due to the volume of data being generated and previewed."

			MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

			txtKeyBoardHID.Focus()

		Else

			intButtonDownThresholds(1) = CInt(numDBT0.Value)

			intButtonDownThresholds(2) = CInt(numDBT1.Value)

			intButtonDownThresholds(3) = CInt(numDBT2.Value)

			intButtonDownThresholds(4) = CInt(numDBT3.Value)

			intButtonDownThresholds(5) = CInt(numDBT4.Value)

		End If


	End Sub

End Class
