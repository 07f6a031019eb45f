Imports System.Globalization
Imports System.Reflection
Imports QUARORIX

''' <summary>
''' The time-lock window's jobs, through frmTimeLockMDI and its child windows as the program opens
''' them (the main window's Time lock button, My.Forms' default instances), on small .psl and
''' experiment files each test writes. The file dialogs are mostly not driven: a file is opened the
''' way the open handlers go on after their dialog: its name into the hidden file name box, then
''' the load. Each test closes the window, so the next one opens fresh child windows.
''' </summary>
Public Class TimeLockWindowTests

    Private Const strDay As String = "2026/12/15 "
    Private Shared ReadOnly strFolder As String = Path.Combine(Path.GetTempPath(), "quarorix-timelock-test" & Process.GetCurrentProcess().Id)

    ''' <summary>
    ''' The header frmMain writes at the top of a .psl, down to [START].
    ''' </summary>
    Private Shared ReadOnly strPSLHeader() As String = {
        "[Model]", "QUARORIX-5", "[Buttons Installed]", "True, True, True, True, True", "[Firmware]", "1.00",
        "[Serial Speed]", "230400", "[Stream Constantly]", "True", "[Stream When Threshold Reached]", "False",
        "[Button Down Thresholds]", "20, 20, 20, 20, 20", "[Button Up Thresholds]", "10, 10, 10, 10, 10",
        "[TTL Event Mark When Threshold Reached]", "False", "[Individual LEDS On When Threshold Reached]", "True",
        "[Type Keystroke When Button Threshold Reached]", "True", "[Keyboard Characters Debouncing Window]", "50",
        "[Keyboard Characters To Type When Button Threshold Reached]", "1, 2, 3, 4, 5",
        "[Type Keystroke For TTL Ins]", "False", "[Keyboard Characters To Type When TTL In Onset]", "a, b",
        "[Calibration Weight]", "100", "[Tare Values For Each Button]", "84210, 79655, 91032, 86487, 80974",
        "[Calibration Values For Each Button]", "1960, 2030, 2000, 1980, 2050", "[START]"}

    ''' <summary>
    ''' The experiment of log A, "Trial, Button, First Key Down, All Keys Up". The line after the
    ''' titles is the session's start, at the very sample 0 (Exp Gen Row 1). Trial 1 is button 2's
    ''' press, at the very samples 5 and 13; trial 2 button 4's, 2 ms after sample 17 and 2 ms
    ''' before sample 26. The reader drops each line's last field, so every line ends in a comma.
    ''' </summary>
    Private Shared ReadOnly strExperimentA() As String = {
        "0,Start," & strDay & "10:20:30.000," & strDay & "10:20:30.000,",
        "1,2," & strDay & "10:20:30.050," & strDay & "10:20:30.130,",
        "2,4," & strDay & "10:20:30.172," & strDay & "10:20:30.258,"}

    Private Shared ReadOnly Property frmTimeLock As frmTimeLockMDI
        Get
            Return QUARORIX.My.MyProject.Forms.frmTimeLockMDI
        End Get
    End Property

    Private Shared ReadOnly Property frmExpGen As frmTimeLockExpGenMDI
        Get
            Return QUARORIX.My.MyProject.Forms.frmTimeLockExpGenMDI
        End Get
    End Property

    Private Shared ReadOnly Property frmLog As frmTimeLockQUARORIXDataMDI
        Get
            Return QUARORIX.My.MyProject.Forms.frmTimeLockQUARORIXDataMDI
        End Get
    End Property

    Private Shared ReadOnly Property frmGraph As frmTimeLockGraphMDI
        Get
            Return QUARORIX.My.MyProject.Forms.frmTimeLockGraphMDI
        End Get
    End Property

    ''' <summary>
    ''' Grams on a button at sample intRow of the test logs: button 2 pressed over samples 5 to 12,
    ''' button 4 over samples 17 to 25.
    ''' </summary>
    Private Shared Function Grams(ByVal intButton As Integer, ByVal intRow As Integer) As Integer
        Dim intButton2() As Integer = {40, 400, 850, 850, 850, 850, 400, 40}
        Dim intButton4() As Integer = {60, 600, 1200, 1200, 1200, 1200, 1200, 600, 60}
        If intButton = 2 AndAlso intRow >= 5 AndAlso intRow <= 12 Then Return intButton2(intRow - 5)
        If intButton = 4 AndAlso intRow >= 17 AndAlso intRow <= 25 Then Return intButton4(intRow - 17)
        Return 0
    End Function

    ''' <summary>
    ''' A sample line as frmMain records it: sample number, PC time, elapsed ms and the pad's line
    ''' (five two-digit base-71 forces and the TTL digit: TTL in 1 at samples 33 and 34, TTL in 2
    ''' at 34 and 35). Samples are 10 ms apart from dteStart.
    ''' </summary>
    Private Shared Function SampleLine(ByVal intRow As Integer, ByVal dteStart As DateTime) As String
        Dim strForces As String = ""
        For intButton As Integer = 1 To 5
            strForces = strForces & MainWindowRuleTests.Base71(Grams(intButton, intRow))
        Next
        Return (intRow + 1) & "," & dteStart.AddMilliseconds(10 * intRow).ToString("yyyy/MM/dd HH:mm:ss.fff", CultureInfo.InvariantCulture) _
            & "," & (intRow * 10 + 3.25).ToString(CultureInfo.InvariantCulture) & "," & strForces & "0001320000".Chars(Math.Max(0, intRow - 30))
    End Function

    Private Shared Function WriteFile(ByVal strName As String, ByVal lstLines As IEnumerable(Of String)) As String
        Directory.CreateDirectory(strFolder)
        File.WriteAllLines(Path.Combine(strFolder, strName), lstLines)
        Return Path.Combine(strFolder, strName)
    End Function

    Private Shared Function WritePSL(ByVal strName As String, ByVal dteStart As DateTime, ByVal intRows As Integer) As String
        Return WriteFile(strName, strPSLHeader.Concat(Enumerable.Range(0, intRows).Select(Function(i) SampleLine(i, dteStart))).Concat({"[END]"}))
    End Function

    Private Shared Function WriteExperiment(ByVal strName As String, ByVal strRows() As String) As String
        Return WriteFile(strName, {"Trial,Button,First Key Down,All Keys Up,"}.Concat(strRows))
    End Function

    Private Shared Function LogA() As String
        Return WritePSL("a.psl", New DateTime(2026, 12, 15, 10, 20, 30), 40)
    End Function

    Private Shared Sub OpenWindow()
        UiThread.Run(
            Sub()
                QUARORIX.My.MyProject.Forms.frmMain.Show()
                QUARORIX.My.MyProject.Forms.frmMain.ToolStripButtonTimeLock.PerformClick()
            End Sub)
    End Sub

    Private Shared Sub CloseWindow()
        UiThread.Run(Sub() frmTimeLock.Close())
    End Sub

    ''' <summary>
    ''' Opens the files as File, Open Experiment Data File and Open QUARORIX Log File do after
    ''' their dialogs.
    ''' </summary>
    Private Shared Sub OpenFiles(ByVal strExperiment As String, ByVal strPSL As String)
        UiThread.Run(
            Sub()
                frmExpGen.txtCSVFilename.Text = strExperiment
                frmTimeLock.Load_Exp_Gen_Data()
                If strPSL <> "" Then
                    frmLog.txtPSLFilename.Text = strPSL
                    frmTimeLock.Load_Data()
                End If
            End Sub)
    End Sub

    Private Shared Sub TimeLock()
        UiThread.Run(Sub() frmTimeLock.TimelockExperimentDataToQUARORIXLogFileToolStripMenuItem.PerformClick())
    End Sub

    ''' <summary>
    ''' The log sheet's rows with something in column intColumn, as "row=value".
    ''' </summary>
    Private Shared Function Marked(ByVal intColumn As Integer) As String()
        Return UiThread.Run(
            Function()
                Dim shtLog = frmLog.fpRawData.Sheets(0)
                Return Enumerable.Range(0, shtLog.RowCount).Where(Function(i) CStr(shtLog.Cells(i, intColumn).Value) <> "") _
                    .Select(Function(i) i & "=" & CStr(shtLog.Cells(i, intColumn).Value)).ToArray()
            End Function)
    End Function

    Private Shared Function Pressed(ByVal intRow As Integer) As Boolean
        Return UiThread.Run(Function() Enumerable.Range(3, 5).Any(Function(c) CInt(frmLog.fpRawData.Sheets(0).Cells(intRow, c).Value) > 0))
    End Function

    ''' <summary>
    ''' Runs a handler or routine of the program that is private to its form.
    ''' </summary>
    Private Shared Sub CallPrivate(ByVal frmForm As Form, ByVal strMethod As String, ParamArray objArgs() As Object)
        frmForm.GetType().GetMethod(strMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmForm, objArgs)
    End Sub

    Private Shared Function ActiveCell() As String
        Return UiThread.Run(Function() frmLog.fpRawData.Sheets(0).ActiveRowIndex & "," & frmLog.fpRawData.Sheets(0).ActiveColumnIndex)
    End Function

    Private Shared Function NewMessages(ByVal intFrom As Integer) As String
        SyncLock UiThread.lstMessages
            Return String.Join(vbLf, UiThread.lstMessages.Skip(intFrom))
        End SyncLock
    End Function

    <Fact>
    Public Sub J21_OpenExperimentFileFillsTheExperimentSheet()
        OpenWindow()
        Try
            OpenFiles(WriteExperiment("a.csv", strExperimentA), "")
            UiThread.Run(
                Sub()
                    Dim shtExp = frmExpGen.fpExpGen.Sheets(0)
                    Assert.Equal({"Trial", "Button", "First Key Down", "All Keys Up"},
                                 Enumerable.Range(0, shtExp.ColumnCount).Select(Function(c) shtExp.ColumnHeader.Cells(0, c).Text).ToArray())
                    Assert.Equal(3, shtExp.RowCount)
                    Assert.Equal("4", shtExp.Cells(2, 1).Value)
                    Assert.Equal(strDay & "10:20:30.258", shtExp.Cells(2, 3).Value)
                    Assert.Equal(2, Module1.intFirstKeyDownExpGenCol)
                    Assert.Equal(3, Module1.intAllKeysUpExpGenCol)
                End Sub)
        Finally
            CloseWindow()
        End Try
    End Sub

    <Fact>
    Public Sub J22_OpenPSLFileFillsTheLogSheet()
        OpenWindow()
        Try
            OpenFiles(WriteExperiment("a.csv", strExperimentA), LogA())
            UiThread.Run(
                Sub()
                    Dim shtLog = frmLog.fpRawData.Sheets(0)
                    Assert.Equal(40, shtLog.RowCount)
                    Assert.Equal(SampleLine(7, New DateTime(2026, 12, 15, 10, 20, 30)), shtLog.Cells(7, 0).Value)
                    Assert.Equal(strDay & "10:20:30.070", shtLog.Cells(7, 1).Value)
                    Assert.Equal("73.25", shtLog.Cells(7, 2).Value)
                    Assert.Equal({0, 850, 0, 0, 0}, Enumerable.Range(3, 5).Select(Function(c) CInt(shtLog.Cells(7, c).Value)).ToArray())
                    Assert.Equal(1200, shtLog.Cells(20, 6).Value)
                    Assert.Equal({"0,0", "1,0", "1,1", "0,1", "0,0"},
                                 Enumerable.Range(32, 5).Select(Function(r) shtLog.Cells(r, 8).Value & "," & shtLog.Cells(r, 9).Value).ToArray())
                    Assert.Equal("Loaded 40 samples", frmTimeLock.lblStatusUpdate.Text)
                End Sub)
            ' A log cut off before [END], with a blank line among its samples, loads each sample.
            Dim dteStart As New DateTime(2026, 12, 15, 10, 20, 30)
            OpenFiles(WriteExperiment("a.csv", strExperimentA), WriteFile("c.psl", strPSLHeader.Concat({SampleLine(0, dteStart), "", SampleLine(1, dteStart)})))
            Assert.Equal({"Loaded 2 samples", "2", SampleLine(1, dteStart)},
                         UiThread.Run(Function() {frmTimeLock.lblStatusUpdate.Text, CStr(frmLog.fpRawData.Sheets(0).RowCount), CStr(frmLog.fpRawData.Sheets(0).Cells(1, 0).Value)}))
        Finally
            CloseWindow()
        End Try
    End Sub

    <Fact>
    Public Sub J23_TimeLockMarksEachTrialsFirstKeyDownAndAllKeysUp()
        OpenWindow()
        Try
            OpenFiles(WriteExperiment("a.csv", strExperimentA), LogA())
            TimeLock()
            Assert.Equal({"0=1", "5=2", "17=3"}, Marked(10))
            Assert.Equal({"0=" & strDay & "10:20:30.000", "5=" & strDay & "10:20:30.050", "17=" & strDay & "10:20:30.172"}, Marked(11))
            Assert.Equal({"0=1", "13=2", "26=3"}, Marked(12))
            Assert.Equal({"0=" & strDay & "10:20:30.000", "13=" & strDay & "10:20:30.130", "26=" & strDay & "10:20:30.258"}, Marked(13))
            ' The marked samples are where the presses begin and where every button is up again.
            Assert.True(Pressed(5) And Not Pressed(4) And Pressed(17) And Not Pressed(16))
            Assert.True(Pressed(12) And Not Pressed(13) And Pressed(25) And Not Pressed(26))
        Finally
            CloseWindow()
        End Try
    End Sub

    <Fact>
    Public Sub J24_GraphPlotsTheForcesWithCursorsHighlightAndZoom()
        OpenWindow()
        Try
            OpenFiles(WriteExperiment("a.csv", strExperimentA), LogA())
            UiThread.Run(
                Sub()
                    frmTimeLock.ToolStripGraph.PerformClick()
                    ' A cursor snaps to the plotted point nearest its X, sample number and force.
                    frmGraph.curButton2.XPosition = 8
                    Assert.Equal(850, frmGraph.curButton2.YPosition)
                    ' Cursors, Button 4 shows its cursor at the middle of samples 0 to 39.
                    frmGraph.Button4ToolStripMenuItem.PerformClick()
                    Assert.True(frmGraph.curButton4.Visible)
                    Assert.Equal({20.0, 1200.0}, {frmGraph.curButton4.XPosition, frmGraph.curButton4.YPosition})
                    ' Highlight Data, Button 4 colours that force in the log sheet and goes to it.
                    frmGraph.Button4ToolStripMenuItem1.PerformClick()
                    Assert.Equal(frmGraph.ScatterPlot4.LineColor, frmLog.fpRawData.Sheets(0).Cells(20, 6).BackColor)
                    Assert.Equal("20,6", frmLog.fpRawData.Sheets(0).ActiveRowIndex & "," & frmLog.fpRawData.Sheets(0).ActiveColumnIndex)
                    frmGraph.Button4ToolStripMenuItem2.PerformClick()
                    Assert.False(frmGraph.ScatterPlot4.Visible)
                    frmGraph.Button4ToolStripMenuItem2.PerformClick()
                    Assert.True(frmGraph.ScatterPlot4.Visible)
                    frmGraph.ZoomIn.PerformClick()
                    Assert.Equal(NationalInstruments.UI.GraphDefaultInteractionMode.ZoomXY, frmGraph.nicButtonGraph.InteractionModeDefault)
                    frmGraph.PanToolStripMenuItem.PerformClick()
                    Assert.Equal(NationalInstruments.UI.GraphDefaultInteractionMode.PanX, frmGraph.nicButtonGraph.InteractionModeDefault)
                    frmGraph.ZoomAllToolStripMenuItem.PerformClick()
                    Assert.Equal({0.0, 39.0}, {frmGraph.XAxis1.Range.Minimum, frmGraph.XAxis1.Range.Maximum})
                    Clipboard.Clear()
                    frmGraph.CopyLogicAnalyserToClipboardToolStripMenuItem.PerformClick()
                    Assert.True(Clipboard.ContainsImage())
                End Sub)
        Finally
            CloseWindow()
        End Try
    End Sub

    <Fact>
    Public Sub J25_NavigationMovesThroughTheMarksAndHighlights()
        OpenWindow()
        Try
            ' A third trial goes down and up at the samples just after trial 2's, 18 and 27.
            OpenFiles(WriteExperiment("a.csv", strExperimentA.Concat({"3,5," & strDay & "10:20:30.180," & strDay & "10:20:30.270,"}).ToArray()), LogA())
            TimeLock()
            Module1.intFirstKeyDownSearchPointer = 0
            Module1.intAllKeysUpSearchPointer = 0
            ' Each step: the menu item of the log window, then the active cell it leads to. With no
            ' further mark the active cell stays. All four searches share one start row, and a
            ' backward one takes the mark just above the last.
            For Each strStep As String In {"Next First=0,11", "Next First=5,11", "Next First=17,11", "Next First=18,11", "Previous First=17,11",
                                           "Next All=26,13", "Next All=27,13", "Previous All=26,13", "Next First=26,13", "Previous First=5,11"}
                Dim strItem As String = strStep.Split("="c)(0)
                UiThread.Run(
                    Sub()
                        Select Case strItem
                            Case "Next First" : frmLog.JumpToNextFirstKeyDownToolStripMenuItem.PerformClick()
                            Case "Previous First" : frmLog.JumpToPreviousFirstKeyDownToolStripMenuItem.PerformClick()
                            Case "Next All" : frmLog.GoToNextAllKeysUpToolStripMenuItem.PerformClick()
                            Case "Previous All" : frmLog.JumpToPreviousAllKeysUpToolStripMenuItem.PerformClick()
                        End Select
                    End Sub)
                Assert.Equal(strStep, strItem & "=" & ActiveCell())
            Next
            ' A double click on a force marks it in its plot's colour and shows that button's cursor
            ' there; a second one unmarks it; Clear All Highlights unmarks every force.
            UiThread.Run(
                Sub()
                    Dim shtLog = frmLog.fpRawData.Sheets(0)
                    shtLog.SetActiveCell(8, 4)
                    CallPrivate(frmLog, "fpRawData_CellDoubleClick", frmLog.fpRawData, Nothing)
                    Assert.Equal(frmGraph.ScatterPlot2.LineColor, shtLog.Cells(8, 4).BackColor)
                    Assert.True(frmGraph.curButton2.Visible)
                    Assert.Equal({8.0, 850.0}, {frmGraph.curButton2.XPosition, frmGraph.curButton2.YPosition})
                    CallPrivate(frmLog, "fpRawData_CellDoubleClick", frmLog.fpRawData, Nothing)
                    Assert.Equal(Color.White, shtLog.Cells(8, 4).BackColor)
                    Assert.False(frmGraph.curButton2.Visible)
                    shtLog.SetActiveCell(20, 6)
                    CallPrivate(frmLog, "fpRawData_CellDoubleClick", frmLog.fpRawData, Nothing)
                    frmLog.ClearAllCallHighlightsToolStripMenuItem.PerformClick()
                    Assert.Equal(Color.White, shtLog.Cells(20, 6).BackColor)
                End Sub)
        Finally
            CloseWindow()
        End Try
    End Sub

    <Fact>
    Public Sub J26_EditMenuCopiesTheSheetsAndTheGraph()
        OpenWindow()
        Try
            OpenFiles(WriteExperiment("a.csv", strExperimentA), LogA())
            TimeLock()
            UiThread.Run(
                Sub()
                    frmTimeLock.CopyExperimentDataToolStripMenuItem.PerformClick()
                    Assert.Equal(strExperimentA.Select(Function(s) s.TrimEnd(","c).Replace(",", vbTab)).ToArray(),
                                 Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries))
                    frmTimeLock.CopyQUARORIXLogTimelockedDataToolStripMenuItem.PerformClick()
                    Dim strRows() As String = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                    Assert.Equal(40, strRows.Length)
                    Assert.EndsWith(vbTab & "2" & vbTab & strDay & "10:20:30.050" & vbTab & vbTab, strRows(5))
                    Assert.EndsWith(vbTab & vbTab & vbTab & "3" & vbTab & strDay & "10:20:30.258", strRows(26))
                    Clipboard.Clear()
                    frmTimeLock.CopyGraphToolStripMenuItem.PerformClick()
                    Assert.True(Clipboard.ContainsImage())
                End Sub)
        Finally
            CloseWindow()
        End Try
    End Sub

    <Fact>
    Public Sub TimeLockTakesTheNearestSampleAcrossTheHour()
        OpenWindow()
        Try
            ' Samples 10 ms apart from 10:59:59.950, so sample 5 is 11:00:00.000. Trial 1 goes down
            ' midway between samples 1 and 2 (a tie goes to the later) and up at sample 3 itself;
            ' trial 2 goes down 4 ms after sample 5, in the next hour, and up midway between 10
            ' and 11.
            OpenFiles(WriteExperiment("b.csv", {
                "0,Start," & strDay & "10:59:59.950," & strDay & "10:59:59.950,",
                "1,2," & strDay & "10:59:59.965," & strDay & "10:59:59.980,",
                "2,4," & strDay & "11:00:00.004," & strDay & "11:00:00.055,"}), WritePSL("b.psl", New DateTime(2026, 12, 15, 10, 59, 59, 950), 16))
            TimeLock()
            Assert.Equal({"0=1", "2=2", "5=3"}, Marked(10))
            Assert.Equal({"0=1", "3=2", "11=3"}, Marked(12))
        Finally
            CloseWindow()
        End Try
    End Sub

    ''' <summary>
    ''' Clicks Tools, Convert PSL File to TAB File and answers its file dialogs in turn: a file name
    ''' is typed in and confirmed; an empty answer, or none left, cancels. Returns their titles.
    ''' </summary>
    Private Shared Function ConvertAnswering(ByVal ParamArray strAnswers() As String) As String()
        Dim lstTitles As New List(Of String)
        Dim frmWindow As frmTimeLockMDI = UiThread.Run(Function() frmTimeLock)
        Dim iarClick As IAsyncResult = frmWindow.BeginInvoke(New Action(Sub() frmWindow.ConvertPSLFileToTABFiletxtToolStripMenuItem.PerformClick()))
        Do Until iarClick.IsCompleted
            UiThread.Run(
                Sub()
                    For Each frmDialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible).ToList()
                        Dim strAnswer As String = strAnswers.ElementAtOrDefault(lstTitles.Count)
                        lstTitles.Add(frmDialog.Text)
                        If strAnswer = "" Then
                            CType(frmDialog.CancelButton, Button).PerformClick()
                        Else
                            frmDialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = strAnswer
                            CType(frmDialog.AcceptButton, Button).PerformClick()
                        End If
                    Next
                End Sub)
            Threading.Thread.Sleep(100)
        Loop
        Return lstTitles.ToArray()
    End Function

    <Fact>
    Public Sub TimeLockGraphAndConvertAskForTheFilesFirst()
        OpenWindow()
        Try
            Dim intFrom As Integer = UiThread.lstMessages.Count
            UiThread.Run(
                Sub()
                    frmTimeLock.ToolStripButtonTimeLock.PerformClick()
                    frmTimeLock.ToolStripGraph.PerformClick()
                    frmTimeLock.ConvertPSLFileToTABFiletxtToolStripMenuItem.PerformClick()
                End Sub)
            ' With the experiment file alone open, the time lock still waits for the log.
            OpenFiles(WriteExperiment("a.csv", strExperimentA), "")
            TimeLock()
            Dim strShown As String = NewMessages(intFrom)
            Assert.Equal(2, Split(strShown, "before you try to timelock the data.").Length - 1)
            Assert.Contains("and timelock them before you try to graph the data.", strShown)
            Assert.Contains("Please load an Experiment Data CSV file before attempting to timelock to a PSL file.", strShown)
            Assert.Equal(4, Split(strShown, vbLf).Length)
            Assert.Empty(Marked(10))
            ' Cancelling the .psl's dialog, or the .txt's, converts nothing.
            Assert.Equal({"Open"}, ConvertAnswering("", Path.Combine(strFolder, "n.txt")))
            Assert.Equal({"Open", "Save As"}, ConvertAnswering(LogA(), ""))
            Assert.Equal(strShown, NewMessages(intFrom))
        Finally
            CloseWindow()
        End Try
    End Sub

    ''' <summary>
    ''' Runs a pass of the conversion, NEW_ExpGen_Timelockfile or NEW_ExpGen_Timelockfile_Pass2, on
    ''' the TAB file strTAB, on the window's UI thread. A pass still running after 15 s fails the
    ''' test, and its reader is closed so that it ends.
    ''' </summary>
    Private Shared Sub RunPass(ByVal strTAB As String, ByVal strPass As String)
        Dim frmWindow As frmTimeLockMDI = UiThread.Run(Function() frmTimeLock)
        GetType(frmTimeLockMDI).GetField("strTABFilename", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frmWindow, strTAB)
        Dim iarPass As IAsyncResult = frmWindow.BeginInvoke(New Action(Sub() CallPrivate(frmWindow, strPass)))
        If iarPass.AsyncWaitHandle.WaitOne(15000) Then Exit Sub
        CType(GetType(frmTimeLockMDI).GetField(If(strPass.EndsWith("2"), "filPSLFile2", "filPSLFile"), BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmWindow), StreamReader).Close()
        Assert.Fail(strPass & " did not end on " & strTAB)
    End Sub

    ''' <summary>
    ''' Convert PSL File to TAB File asks for the .psl and the .txt in dialogs and writes the TAB
    ''' file in the same routine, so only its two passes run here, which tag the samples nearest
    ''' each trial through a .tmp file beside it. They run on a TAB file written as the conversion
    ''' writes it: the .psl's header, the column titles, each sample's line and columns, [END].
    ''' </summary>
    <Fact>
    Public Sub TABConversionTagsTheSamplesNearestEachTrial()
        Dim dteStart As New DateTime(2026, 12, 15, 10, 20, 30)
        Dim strSamples(39) As String
        Dim strFields() As String
        For i As Integer = 0 To 39
            ' The sample's line, then its PC time, elapsed ms, five forces and two TTL inputs.
            strFields = SampleLine(i, dteStart).Split(","c)
            strSamples(i) = String.Join(",", strFields) & vbTab & strFields(1) & vbTab & strFields(2) & vbTab _
                & String.Join(vbTab, Enumerable.Range(1, 5).Select(Function(b) Grams(b, i))) & vbTab & "0" & vbTab & "0"
        Next
        Dim strTABLines As IEnumerable(Of String) = strPSLHeader.Concat({"JALROTEC QUARORIX Raw Data" & vbTab & "PC RTC"}).Concat(strSamples)
        Dim strTAB As String = WriteFile("a.txt", strTABLines.Concat({"[END]"}))
        OpenWindow()
        Try
            OpenFiles(WriteExperiment("a.csv", strExperimentA), "")
            RunPass(strTAB, "NEW_ExpGen_Timelockfile")
            RunPass(strTAB, "NEW_ExpGen_Timelockfile_Pass2")
            Dim strLines() As String = File.ReadAllLines(strTAB)
            Assert.Equal(strPSLHeader.Concat({"JALROTEC QUARORIX Raw Data" & vbTab & "PC RTC"}), strLines.Take(38))
            Assert.Equal("[END]", strLines.Last())
            Assert.Equal(38 + 40 + 1, strLines.Length)
            Dim strTags() As String = Enumerable.Range(0, 40).Where(Function(i) strLines(38 + i) <> strSamples(i) & vbTab & vbTab & vbTab & vbTab) _
                .Select(Function(i) i & ":" & strLines(38 + i).Substring(strSamples(i).Length)).ToArray()
            Assert.Equal({"0:" & vbTab & "1" & vbTab & strDay & "10:20:30.000" & vbTab & "1" & vbTab & strDay & "10:20:30.000",
                          "5:" & vbTab & "2" & vbTab & strDay & "10:20:30.050" & vbTab & vbTab,
                          "13:" & vbTab & vbTab & vbTab & "2" & vbTab & strDay & "10:20:30.130",
                          "17:" & vbTab & "3" & vbTab & strDay & "10:20:30.172" & vbTab & vbTab,
                          "26:" & vbTab & vbTab & vbTab & "3" & vbTab & strDay & "10:20:30.258"}, strTags)
            ' A sample takes one trial a pass, the last sample too. Trials 1 and 2 go down 4 ms
            ' either side of sample 5 and up 2 ms before and at sample 13, so trial 2 takes the
            ' sample after; trial 3 goes down and up nearest the last sample.
            OpenFiles(WriteExperiment("c.csv", {strExperimentA(0),
                "1,2," & strDay & "10:20:30.046," & strDay & "10:20:30.128,",
                "2,2," & strDay & "10:20:30.054," & strDay & "10:20:30.130,",
                "3,4," & strDay & "10:20:30.386," & strDay & "10:20:30.388,"}), "")
            Dim strWant() As String = strTABLines.Select(Function(s, i) If(i < 38, s, s & vbTab & vbTab & vbTab & vbTab)).Concat({"[END]"}).ToArray()
            strWant(38) = strSamples(0) & vbTab & "1" & vbTab & strDay & "10:20:30.000" & vbTab & "1" & vbTab & strDay & "10:20:30.000"
            strWant(38 + 5) = strSamples(5) & vbTab & "2" & vbTab & strDay & "10:20:30.046" & vbTab & vbTab
            strWant(38 + 6) = strSamples(6) & vbTab & "3" & vbTab & strDay & "10:20:30.054" & vbTab & vbTab
            strWant(38 + 13) = strSamples(13) & vbTab & vbTab & vbTab & "2" & vbTab & strDay & "10:20:30.128"
            strWant(38 + 14) = strSamples(14) & vbTab & vbTab & vbTab & "3" & vbTab & strDay & "10:20:30.130"
            strWant(38 + 39) = strSamples(39) & vbTab & "4" & vbTab & strDay & "10:20:30.386" & vbTab & "4" & vbTab & strDay & "10:20:30.388"
            ' A TAB file without [END], or a pass-1 file without it, ends at its last line.
            For Each strFile As String In {WriteFile("c.txt", strTABLines.Concat({"[END]"})), WriteFile("e.txt", strTABLines)}
                RunPass(strFile, "NEW_ExpGen_Timelockfile")
                RunPass(strFile, "NEW_ExpGen_Timelockfile_Pass2")
                Assert.Equal(strWant, File.ReadAllLines(strFile))
            Next
            WriteFile("f.tmp", File.ReadAllLines(Path.Combine(strFolder, "e.tmp")).Take(38 + 40))
            RunPass(Path.Combine(strFolder, "f.txt"), "NEW_ExpGen_Timelockfile_Pass2")
            Assert.Equal(strWant, File.ReadAllLines(Path.Combine(strFolder, "f.txt")))
        Finally
            CloseWindow()
        End Try
    End Sub

End Class
