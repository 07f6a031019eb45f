' Loading fills seven combo boxes with one shared list of keys, sets the polling interval of
' tmrGetSettings, and hands the rest of the startup to tmrInitialGetSettings. A key chord shows or
' hides grpAllSettings, cursor helpers switch the wait cursor, and the buttons send a command
' through WC and then enable tmrGetSettings to read what comes back.
Option Explicit On

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub frmSettings_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Ctrl+Shift+Alt+D toggles grpAllSettings; any other combination is ignored.
        If e.Control = True And e.Shift = True And e.Alt = True Then
            If e.KeyCode = Keys.D Then
                If grpAllSettings.Visible = False Then
                    grpAllSettings.Visible = True
                Else
                    grpAllSettings.Visible = False
                End If
            End If
        End If

    End Sub

    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Disable_Interface()

        Me.UseWaitCursor = True
        Dim i As Integer

        ' Chr(96 + i) for i = 1 to 26 gives "a" (Chr(97)) through "z" (Chr(122)).
        For i = 1 To 26
            cboCHB0.Items.Add("" & Chr(96 + i))
            cboCHB1.Items.Add("" & Chr(96 + i))
            cboCHB2.Items.Add("" & Chr(96 + i))
            cboCHB3.Items.Add("" & Chr(96 + i))
            cboCHB4.Items.Add("" & Chr(96 + i))
            cboTTLIn1.Items.Add("" & Chr(96 + i))
            cboTTLIn2.Items.Add("" & Chr(96 + i))

        Next

        ' Chr(47 + i) for i = 2 to 10 gives "1" (Chr(49)) through "9" (Chr(57)), so "0" added
        ' below comes last: a–z, 1–9, 0, which is 36 items in each box.
        For i = 2 To 10
            cboCHB0.Items.Add("" & Chr(47 + i))
            cboCHB1.Items.Add("" & Chr(47 + i))
            cboCHB2.Items.Add("" & Chr(47 + i))
            cboCHB3.Items.Add("" & Chr(47 + i))
            cboCHB4.Items.Add("" & Chr(47 + i))
            cboTTLIn1.Items.Add("" & Chr(47 + i))
            cboTTLIn2.Items.Add("" & Chr(47 + i))

        Next

        cboCHB0.Items.Add("0")
        cboCHB1.Items.Add("0")
        cboCHB2.Items.Add("0")
        cboCHB3.Items.Add("0")
        cboCHB4.Items.Add("0")
        cboTTLIn1.Items.Add("0")
        cboTTLIn2.Items.Add("0")

        ' The interval is set before any timer starts.
        tmrGetSettings.Interval = intSerialScanSpeed
        tmrInitialGetSettings.Enabled = True 'goes on tmrInitialGetSettings_Tick

    End Sub

    Sub ShowWaitCursor()
        Me.UseWaitCursor = True
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the cursor change paint at once.
        Application.DoEvents()
    End Sub

    Sub ShowCursor()
        Me.UseWaitCursor = False
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    Private Sub cmdDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Emptied before sending so the logged buffer holds no earlier data.
        strBufferCompleteData = ""

        WC("TAR2")

        Application.DoEvents()
        Module1.Debug("LAST strBufferCompleteData = " & strBufferCompleteData)
        Application.DoEvents()

        ' Polling is forced to 100 ms here, replacing intSerialScanSpeed.
        tmrGetSettings.Interval = 100
        tmrGetSettings.Enabled = True

    End Sub

    Private Sub tmrCheckSettingsReceived_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        WC("CAL2")
        tmrGetSettings.Enabled = True

    End Sub

End Class
