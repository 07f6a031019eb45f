' Handles the main form's connect and disconnect button, its menu commands, the per-button copy
' buttons, the serial terminal send box and the timer that ends each of the five buttons' pressure
' streams. Shared form fields tie these together: the flag booCOMPortOrJALROTECConnected is tested
' before every use of comPort in these handlers, and the timer tick reads each button's trigger
' counter, sample count and stored up pressure. On each tick all five trigger counters go up by
' one, and a button whose counter reaches 2 is shown released, its sample count is posted and
' zeroed, and its up pressure is copied out. The five ButtonNGraph routines turn each button's
' text of readings into a line chart, and the tick calls them whenever graphs are switched on.
Imports System.IO.Ports
Imports System.Text
Imports System.Globalization
Imports Microsoft.Win32
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Excel
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs one of two branches, chosen by the button caption. The Connect test comes first, so
	''' when the Disconnect branch sets the caption back to "&amp;Connect" at its end, the Connect
	''' test has already been passed and no reconnect starts from the same click.
	''' </summary>
	Private Sub cmdCheckSettings_Click(sender As System.Object, e As System.EventArgs) Handles cmdCheckSettings.Click

		'Connect to the JALROTEC

		If cmdCheckSettings.Text = "&Connect" Then

            ' Connect only records the chosen port and speed in the shared strings and resets the
            ' display; the port is not opened here but left to tmrOpenCOMPort, which is enabled as
            ' the last step.
            Disable_Main()

            strCOMPort = cboCOMPort.Text

			ledNotConnected.Value = True
			lblCOMPort.Text = strCOMPort
			cboPollingRate.Text = "1"

            strBaudRate = cboCOMSpeed.Text

			lblSpeed.Text = strBaudRate

            ShowWaitCursor()
			rtbReceived.Text = ""
			txtD1.Text = ""
			intStartCharPos = 1

			txtKeyBoardHID.Focus()

			tmrOpenCOMPort.Enabled = True

		End If

		'Disconnect from the JALROTEC

        If cmdCheckSettings.Text = "&Disconnect" Then

            ' The teardown runs only while the connected flag is set; with the flag clear, the
            ' click just shows the cannot-open message below and changes nothing else.
            If booCOMPortOrJALROTECConnected = True Then

                'Turn off the flag no matter what's happening and disable main
                booCOMPortOrJALROTECConnected = False
                ' With the flag already clear, the other handlers here that test it stop writing
                ' to or clearing comPort before the timer and port are shut down below.
                Disable_Main()

                'Clear the variables and associated display fields
                ClearAll()

                'Turn off all timers
                tmrButtonStreaming.Enabled = False

                'Close the com port if it's connected
                comPort.Close()

                'Clear all the views
                ClearAllViews()

                'Clear other values
                ledConnected.Value = False
                ledNotConnected.Value = True
                ledTTLin1.Value = False
                ledTTLin2.Value = False
                ledStreamInactive.Value = True
                ledStreamActive.Value = False
                ' The mode indicator is left lit in white with the text Unknown rather than
                ' switched off.
                ledMode.OnColor = Color.White
                ledMode.Value = True
                txtMode.Text = "Unknown"

                'Disconnected
                cmdCheckSettings.Text = "&Connect"

                'Enable main
                Enable_Main()
            Else
                ' Reached when Disconnect is clicked while the flag is clear; the message names
                ' the port stored in strCOMPort by the last Connect.
                strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf & _
                                 "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."
                MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        ' The port is closed only while the connected flag is set; otherwise the form closes
        ' without touching comPort.
        If booCOMPortOrJALROTECConnected Then
            comPort.Close()
        End If

        Me.DestroyHandle()
        Me.Close()

    End Sub

    Private Sub HowDoIUseTheBBTKUSBTTLModuleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HowDoIUseTheBBTKUSBTTLModuleToolStripMenuItem.Click

        ' The path goes into the shared strRTFFile field before frmHelp is shown, and it is built
        ' from the startup folder, so the Documentation folder has to sit beside the executable.
        strRTFFile = Application.StartupPath & "\Documentation\QUARORIX Manual.pdf"

        frmHelp.Show()

    End Sub


    ''' <summary>
    ''' Builds an HTML table that groups every culture the runtime lists by how it writes a sample
    ''' currency amount made from its own group and decimal separators. Cultures giving the same
    ''' sample string share one row, their names joined by an HTML line break. Hashtable enumeration
    ''' order is not defined, so the rows come out in no fixed order.
    ''' </summary>
    Public Function GetCultureSelect() As String

        Dim ht As New Hashtable()
        ' Each culture is handled on its own; an exception while reading its number format is
        ' caught and ignored, so that culture is just missing from the table and the loop carries
        ' on.
        For Each CI As CultureInfo In CultureInfo.GetCultures(CultureTypes.AllCultures)

            Dim CultureName As String = CI.Name
            Dim CultureDisplay As String = CI.EnglishName

            ' To get information about the Regional preferences       
            ' we need NumberFormat class. This class is located in the
            ' CultureInfo class. It represents Numbers, culture format 
            ' info, currency, decimal separator, etc.
            Try
                ' You need to get the numberformat class before you can
                ' access the information stored in it
                Dim nf As NumberFormatInfo = CI.NumberFormat

                Dim DecimalSeparator As String = nf.CurrencyDecimalSeparator

                ' Example: a culture grouping with a comma and using a point for decimals gives
                ' "1,234.56", while one grouping with a point and using a comma gives "1.234,56";
                ' each distinct string becomes one key.
                Dim TryFormat As String = "1" & nf.CurrencyGroupSeparator & "234" & nf.CurrencyDecimalSeparator & "56"
                If Not ht.ContainsKey(TryFormat) Then
                    ht.Add(TryFormat, CultureName & " - " & CultureDisplay)
                Else
                    ' A repeated format is appended to the existing row's text instead of being
                    ' added, because Hashtable.Add throws on a duplicate key.
                    ht(TryFormat) += "<br>" & CultureName & " - " & CultureDisplay
                End If

            Catch ex As Exception

                ' It's possible that the user has set this to something
                ' The may cause an error, leave it to you to deal with it.

            End Try

        Next

        ' Keys and values are appended as raw text in Format and Country cells, with no escaping
        ' of the culture names.
        Dim sbTable As New StringBuilder()
        sbTable.Append("<table border=1>" & vbCrLf)
        sbTable.Append("<tr><th>Format</th><th>Country</th></tr>" & vbCrLf)

        For Each de As DictionaryEntry In ht
            sbTable.Append("<tr><td valign=top>" & de.Key & "</td><td>" & de.Value & "</td></tr>" & vbCrLf)
        Next

        sbTable.Append("</table>")
        Return sbTable.ToString()

    End Function

    ''' <summary>
    ''' Acts only while the connected flag is set; otherwise the cutoff box is ignored and the
    ''' cannot-open message is shown.
    ''' </summary>
    Private Sub cmdStreamCutoff_Click(sender As System.Object, e As System.EventArgs) Handles cmdStreamCutoff.Click
        If booCOMPortOrJALROTECConnected = True Then
            ' Val reads the leading number and ignores the rest, so "20ms" gives 20. Empty or
            ' non-numeric text gives 0, which a Timer rejects because Interval must be at least 1,
            ' so the cutoff is then kept as it was.
            If Val(txtStreamCutoff.Text) >= 1 Then tmrButtonStreaming.Interval = Val(txtStreamCutoff.Text)

        Else
            strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf & _
                                "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."
            MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If
    End Sub


    ''' <summary>
    ''' Selecting all and then reading SelectedText yields the whole box. Empty text is skipped
    ''' because Clipboard.SetText throws on an empty string.
    ''' </summary>
    Private Sub cmdButton1Copy_Click(sender As System.Object, e As System.EventArgs) Handles cmdButton1Copy.Click

        'Copies the Button 1 raw data to the Windows clipboard

        Dim strCopy As String

        txtButton1Data.SelectAll()
        strCopy = txtButton1Data.SelectedText

        If strCopy <> "" Then
            Clipboard.SetText(strCopy, TextDataFormat.Text)
            txtButton1Data.DeselectAll()
        End If

    End Sub

    ''' <summary>
    ''' Charts button 1's readings from strButton1GlobalData as pressure against a time axis that
    ''' starts at 2.5 and steps by 2.5 per reading. The text is split on carriage returns, and each
    ''' piece longer than one character is read with Val, which ignores spaces, tabs and line feeds.
    ''' Example: "512" &amp; vbCrLf &amp; "498" &amp; vbCrLf splits into "512", a line feed plus
    ''' "498", and a lone line feed, giving points (2.5, 512) and (5.0, 498), while the lone line
    ''' feed fails the length test.
    ''' </summary>
    Sub Button1Graph()

        Dim strData As String
        Dim intData As Integer
        Dim dblTime As Double
        Dim table As New DataTable()

        dblTime = 2.5

        ' Nothing is drawn when the data string is empty, so the chart keeps whatever points it
        ' last showed.
        If strButton1GlobalData <> vbNullString Then

            table.Columns.Add("Pressures", GetType([Double]))
            table.Columns.Add("Time", GetType([Double]))

            For Each strLine As String In strButton1GlobalData.Split(vbCr)

                If strLine.Length > 1 Then

                    ' Val's Double is held as text and then converted to Integer, so a fractional
                    ' reading is rounded to a whole number before it goes into the Double column.
                    strData = Val(Trim(strLine))
                    intData = strData
                    table.Rows.Add(intData, dblTime)
                    dblTime = dblTime + 2.5

                End If

            Next

            ' Only the chart's first series is drawn, and it has to exist already.
            Dim series As Series = chtButton1.Series(0)

            ' DataBindXY replaces the series' points with the whole table on each call, so every
            ' redraw plots the full string rather than only new readings.
            series.Points.DataBindXY(table.DefaultView, "Time", table.DefaultView, "Pressures")

            series.ChartType = SeriesChartType.Line

        End If

    End Sub


    ''' <summary>
    ''' Same parsing and plotting as Button1Graph, reading strButton2GlobalData into chtButton2.
    ''' </summary>
    Sub Button2Graph()

        Dim strData As String
        Dim intData As Integer
        Dim dblTime As Double
        Dim table As New DataTable()

        dblTime = 2.5

        If strButton2GlobalData <> vbNullString Then

            table.Columns.Add("Pressures", GetType([Double]))
            table.Columns.Add("Time", GetType([Double]))

            For Each strLine As String In strButton2GlobalData.Split(vbCr)

                If strLine.Length > 1 Then

                    strData = Val(Trim(strLine))
                    intData = strData
                    table.Rows.Add(intData, dblTime)
                    dblTime = dblTime + 2.5

                End If

            Next

            Dim series As Series = chtButton2.Series(0)

            series.Points.DataBindXY(table.DefaultView, "Time", table.DefaultView, "Pressures")

            series.ChartType = SeriesChartType.Line

        End If


    End Sub

    ''' <summary>
    ''' Same as Button1Graph, for strButton3GlobalData and chtButton3.
    ''' </summary>
    Sub Button3Graph()

        Dim strData As String
        Dim intData As Integer
        Dim dblTime As Double
        Dim table As New DataTable()

        'Convert the string containing the pressure readings into integer values
        'Build the X values
        dblTime = 2.5

        If strButton3GlobalData <> vbNullString Then

            table.Columns.Add("Pressures", GetType([Double]))
            table.Columns.Add("Time", GetType([Double]))

            For Each strLine As String In strButton3GlobalData.Split(vbCr)

                If strLine.Length > 1 Then

                    strData = Val(Trim(strLine))
                    intData = strData
                    table.Rows.Add(intData, dblTime)
                    dblTime = dblTime + 2.5

                End If

            Next

            Dim series As Series = chtButton3.Series(0)

            series.Points.DataBindXY(table.DefaultView, "Time", table.DefaultView, "Pressures")

            series.ChartType = SeriesChartType.Line

        End If

    End Sub

    ''' <summary>
    ''' Same as Button1Graph, for strButton4GlobalData and chtButton4.
    ''' </summary>
    Sub Button4Graph()

        Dim strData As String
        Dim intData As Integer
        Dim dblTime As Double
        Dim table As New DataTable()

        'Convert the string containing the pressure readings into integer values
        'Build the X values
        dblTime = 2.5

        If strButton4GlobalData <> vbNullString Then

            table.Columns.Add("Pressures", GetType([Double]))
            table.Columns.Add("Time", GetType([Double]))

            For Each strLine As String In strButton4GlobalData.Split(vbCr)

                If strLine.Length > 1 Then

                    strData = Val(Trim(strLine))
                    intData = strData
                    table.Rows.Add(intData, dblTime)
                    dblTime = dblTime + 2.5

                End If

            Next

            Dim series As Series = chtButton4.Series(0)

            series.Points.DataBindXY(table.DefaultView, "Time", table.DefaultView, "Pressures")

            series.ChartType = SeriesChartType.Line

        End If

    End Sub

    ''' <summary>
    ''' Same as Button1Graph, for strButton5GlobalData and chtButton5.
    ''' </summary>
    Sub Button5Graph()

        Dim strData As String
        Dim intData As Integer
        Dim dblTime As Double
        Dim table As New DataTable()

        'Convert the string containing the pressure readings into integer values
        'Build the X values
        dblTime = 2.5

        If strButton5GlobalData <> vbNullString Then

            table.Columns.Add("Pressures", GetType([Double]))
            table.Columns.Add("Time", GetType([Double]))

            For Each strLine As String In strButton5GlobalData.Split(vbCr)

                If strLine.Length > 1 Then

                    strData = Val(Trim(strLine))
                    intData = strData
                    table.Rows.Add(intData, dblTime)
                    dblTime = dblTime + 2.5

                End If

            Next

            Dim series As Series = chtButton5.Series(0)

            'Pressure and button duration time values
            series.Points.DataBindXY(table.DefaultView, "Time", table.DefaultView, "Pressures")

            series.ChartType = SeriesChartType.Line

        End If


    End Sub

    ''' <summary>
    ''' On every tick each button's trigger counter goes up by one, and a release runs only on the
    ''' tick where it equals exactly 2; nothing in this method lowers the counters. With
    ''' booShowButtonReadouts False, the first block posts the sample count. The second block needs
    ''' a down pressure in the button's D box, copies the stored up pressure into its U box, and
    ''' posts the count only with readouts on. With readouts on and the D box empty, neither block
    ''' runs at a count of 2. The tick spacing is the interval set by cmdStreamCutoff.
    ''' </summary>
    Private Sub tmrButtonStreaming_Tick(sender As System.Object, e As System.EventArgs) Handles tmrButtonStreaming.Tick

        'If we haven't received the up pressure value at the cutoff point, get it now and stop the button from streaming
        intButton1StreamInactiveTriggerCount = intButton1StreamInactiveTriggerCount + 1

        ' Example: from 0, the first tick makes the counter 1 and the second makes it 2 and runs
        ' this block, so with a 20 ms cutoff the release comes about 40 ms after the counter was
        ' 0.
        If intButton1StreamInactiveTriggerCount = 2 And booShowButtonReadouts = False Then

            ' The count is posted before it is zeroed below, so the label keeps the value reached
            ' before this release.
            If IndividualButtonSampleCountsToolStripMenuItem.Checked Then
                lblButton1DataPoints.Text = intButton1DataCount
            End If

            intButton1DataCount = 0
            booButton1Down = False
            swiButton1.Value = False
            ledStreamActive.Value = False
            ledStreamInactive.Value = True

        End If

        ' Graphs are redrawn on every tick while they are switched on, not only at release, so the
        ' chart follows strButton1GlobalData as it changes.
        If booShowPressureGraphs = True Then
            Button1Graph()
        End If

        ' Can run on the same tick as the block above. Both leave the button in the same released
        ' state, so the repeat is harmless; the count, zeroed there, is shown there alone. This
        ' block also copies the stored up pressure, and only when a down pressure is showing.
        If intButton1StreamInactiveTriggerCount = 2 And txtD1.Text <> "" Then
            txtU1.Text = strButton1UpPressure

            ' Here the count is posted only with readouts on, the case that the first block leaves
            ' to this one.
            If IndividualButtonSampleCountsToolStripMenuItem.Checked And booShowButtonReadouts = True Then
                lblButton1DataPoints.Text = intButton1DataCount
            End If

            intButton1DataCount = 0
            booButton1Down = False
            swiButton1.Value = False
            ledStreamActive.Value = False
            ledStreamInactive.Value = True

            If booShowPressureGraphs = True Then
                Button1Graph()
            End If

        End If

        ' Buttons 2 to 5 repeat button 1's steps with their own counters, counts, switches, D and
        ' U boxes and charts. The stream LEDs are shared, so any one button's release shows the
        ' stream as inactive even while another button's switch is still on.
        intButton2StreamInactiveTriggerCount = intButton2StreamInactiveTriggerCount + 1
        If intButton2StreamInactiveTriggerCount = 2 And booShowButtonReadouts = False Then

            If IndividualButtonSampleCountsToolStripMenuItem.Checked Then
                lblButton2DataPoints.Text = intButton2DataCount
            End If

            intButton2DataCount = 0
            booButton2Down = False
            swiButton2.Value = False
            ledStreamActive.Value = False
            ledStreamInactive.Value = True

        End If

        If booShowPressureGraphs = True Then
            Button2Graph()
        End If

        ' As with button 1, this needs a down pressure in D2 and copies strButton2UpPressure into
        ' U2.
        If intButton2StreamInactiveTriggerCount = 2 And txtD2.Text <> "" Then
            txtU2.Text = strButton2UpPressure

            If IndividualButtonSampleCountsToolStripMenuItem.Checked And booShowButtonReadouts = True Then
                lblButton2DataPoints.Text = intButton2DataCount
            End If

            intButton2DataCount = 0
            booButton2Down = False
            swiButton2.Value = False
            ledStreamActive.Value = False
            ledStreamInactive.Value = True

            If booShowPressureGraphs = True Then
                Button2Graph()
            End If
        End If

        intButton3StreamInactiveTriggerCount = intButton3StreamInactiveTriggerCount + 1
        If intButton3StreamInactiveTriggerCount = 2 And booShowButtonReadouts = False Then

            If IndividualButtonSampleCountsToolStripMenuItem.Checked Then
                lblButton3DataPoints.Text = intButton3DataCount
            End If

            intButton3DataCount = 0
            booButton3Down = False
            swiButton3.Value = False
            ledStreamActive.Value = False
            ledStreamInactive.Value = True

        End If

        If booShowPressureGraphs = True Then
            Button3Graph()
        End If

        If intButton3StreamInactiveTriggerCount = 2 And txtD3.Text <> "" Then
            txtU3.Text = strButton3UpPressure

            If IndividualButtonSampleCountsToolStripMenuItem.Checked And booShowButtonReadouts = True Then
                lblButton3DataPoints.Text = intButton3DataCount
            End If

            intButton3DataCount = 0
            booButton3Down = False
            swiButton3.Value = False
            ledStreamActive.Value = False
            ledStreamInactive.Value = True

            If booShowPressureGraphs = True Then
                Button3Graph()
            End If

        End If

        intButton4StreamInactiveTriggerCount = intButton4StreamInactiveTriggerCount + 1
        If intButton4StreamInactiveTriggerCount = 2 And booShowButtonReadouts = False Then

            If IndividualButtonSampleCountsToolStripMenuItem.Checked Then
                lblButton4DataPoints.Text = intButton4DataCount
            End If

            intButton4DataCount = 0
            booButton4Down = False
            swiButton4.Value = False
            ledStreamActive.Value = False
            ledStreamInactive.Value = True

        End If

        If booShowPressureGraphs = True Then
            Button4Graph()
        End If

        If intButton4StreamInactiveTriggerCount = 2 And txtD4.Text <> "" Then
            txtU4.Text = strButton4UpPressure

            If IndividualButtonSampleCountsToolStripMenuItem.Checked And booShowButtonReadouts = True Then
                lblButton4DataPoints.Text = intButton4DataCount
            End If

            intButton4DataCount = 0
            booButton4Down = False
            swiButton4.Value = False
            ledStreamActive.Value = False
            ledStreamInactive.Value = True

            If booShowPressureGraphs = True Then
                Button4Graph()
            End If

        End If

        intButton5StreamInactiveTriggerCount = intButton5StreamInactiveTriggerCount + 1
        If intButton5StreamInactiveTriggerCount = 2 And booShowButtonReadouts = False Then

            If IndividualButtonSampleCountsToolStripMenuItem.Checked Then
                lblButton5DataPoints.Text = intButton5DataCount
            End If

            intButton5DataCount = 0
            booButton5Down = False
            swiButton5.Value = False
            ledStreamActive.Value = False
            ledStreamInactive.Value = True

        End If

        If booShowPressureGraphs = True Then
            Button5Graph()
        End If

        If intButton5StreamInactiveTriggerCount = 2 And txtD5.Text <> "" Then
            txtU5.Text = strButton5UpPressure

            If IndividualButtonSampleCountsToolStripMenuItem.Checked And booShowButtonReadouts = True Then
                lblButton5DataPoints.Text = intButton5DataCount
            End If

            intButton5DataCount = 0
            booButton5Down = False
            swiButton5.Value = False
            ledStreamActive.Value = False
            ledStreamInactive.Value = True

            If booShowPressureGraphs = True Then
                Button5Graph()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Unlike the per-button copies, the selection is cleared whether or not any text was copied;
    ''' empty text is skipped for the same Clipboard.SetText reason.
    ''' </summary>
    Private Sub cmdGlobalCopy_Click(sender As System.Object, e As System.EventArgs)

        'Copies the Global data to the Windows clipboard

        Dim strCopy As String

        rtbReceived.SelectAll()
        strCopy = rtbReceived.SelectedText

        If strCopy <> "" Then
            Clipboard.SetText(strCopy, TextDataFormat.Text)
        End If

        rtbReceived.DeselectAll()

    End Sub

    ''' <summary>
    ''' Same as the button 1 copy, for txtButton2Data.
    ''' </summary>
    Private Sub cmdButton2Copy_Click(sender As System.Object, e As System.EventArgs) Handles cmdButton2Copy.Click

        Dim strCopy As String

        txtButton2Data.SelectAll()
        strCopy = txtButton2Data.SelectedText

        If strCopy <> "" Then
            Clipboard.SetText(strCopy, TextDataFormat.Text)
            txtButton2Data.DeselectAll()
        End If

    End Sub

    Private Sub cmdButton3Copy_Click(sender As System.Object, e As System.EventArgs) Handles cmdButton3Copy.Click

        Dim strCopy As String

        txtButton3Data.SelectAll()
        strCopy = txtButton3Data.SelectedText

        If strCopy <> "" Then
            Clipboard.SetText(strCopy, TextDataFormat.Text)
            txtButton3Data.DeselectAll()
        End If

    End Sub

    Private Sub cmdButton4Copy_Click(sender As System.Object, e As System.EventArgs) Handles cmdButton4Copy.Click

        Dim strCopy As String

        txtButton4Data.SelectAll()
        strCopy = txtButton4Data.SelectedText

        If strCopy <> "" Then
            Clipboard.SetText(strCopy, TextDataFormat.Text)
            txtButton4Data.DeselectAll()
        End If

    End Sub

    Private Sub cmdButton5Copy_Click(sender As System.Object, e As System.EventArgs) Handles cmdButton5Copy.Click

        Dim strCopy As String

        txtButton5Data.SelectAll()
        strCopy = txtButton5Data.SelectedText

        If strCopy <> "" Then
            Clipboard.SetText(strCopy, TextDataFormat.Text)
            txtButton5Data.DeselectAll()
        End If

    End Sub

    ''' <summary>
    ''' The warning appears only when the menu item is checked at the time of the change; unchecking
    ''' it shows nothing.
    ''' </summary>
    Private Sub chkIndividualLogs_CheckedChanged(sender As System.Object, e As System.EventArgs)

        If IndividualButtonLogsToolStripMenuItem.Checked Then
            strMessageText = "Enabling logging can slow down processing if the logs grow over a certain size." & vbCr & vbCrLf & _
                             "Frequently clear the logs where possible."
            MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If
    End Sub

    Private Sub SerialTerminalWindowToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SerialTerminalWindowToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Clears the terminal box and both shared receive buffers. The port's own input and output
    ''' buffers are discarded only while connected, because SerialPort throws when those calls are
    ''' made on a closed port; focus then returns to the terminal box.
    ''' </summary>
    Private Sub cmdClearReceive_Click(sender As System.Object, e As System.EventArgs) Handles cmdClearReceive.Click

        rtbSerialReceived.SelectAll()
        rtbSerialReceived.Text = ""

        strBuffer = ""
        strBufferTemp = ""

        If booCOMPortOrJALROTECConnected Then
            comPort.DiscardInBuffer()
            comPort.DiscardOutBuffer()

            rtbSerialReceived.Focus()
        End If

    End Sub

    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        'i Changed commPort.Write to WriteCOM because commPort.Write was sending garbage and not dealing with line feed or carriage return correctly

        If booCOMPortOrJALROTECConnected Then
            ' The flag and the last-command text are set before WriteCOM is called, and the box is
            ' cleared only after waiting intSerialSendDelay, so a click while disconnected leaves
            ' the typed text in place.
            booSentFromTerminal = True

            strLastCommandSent = txtSend2.Text

            WriteCOM("" & txtSend2.Text & vbCrLf)
            Wait(intSerialSendDelay)

            txtSend2.Text = ""
            txtSend2.Focus()
        End If

    End Sub

    Private Sub txtSend2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSend2.KeyDown

        'i Changed commPort.Write to WriteCOM because commPort.Write was sending garbage and not dealing with line feed or carriage return correctly

        If e.KeyCode = Keys.Enter Then
            ' Enter sends the same way as Button1, appending a carriage return and line feed;
            ' other keys pass through untouched, and Enter while disconnected does nothing.
            If booCOMPortOrJALROTECConnected Then
                booSentFromTerminal = True

                strLastCommandSent = txtSend2.Text

                WriteCOM("" & txtSend2.Text & vbCrLf)
                Wait(intSerialSendDelay)

                txtSend2.Text = ""
                txtSend2.Focus()
            End If
        End If

    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SettingsToolStripMenuItem.Click

        ' The settings window is shown first, then moved to the main form's top-left corner and
        ' raised above other windows.
        frmSettings.Show()
        frmSettings.SetDesktopLocation(Me.Location.X, Me.Location.Y)
        frmSettings.BringToFront()

    End Sub

End Class
