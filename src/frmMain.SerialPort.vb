Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Set when tmrOpenCOMPort_Tick first starts ProcessSerial_Std.
    Dim booProcessSerialStarted As Boolean = False

    ''' <summary>
    ''' Closing the main window, by File > Exit or by its close box, ends the stream loop as
    ''' cmdDone_Click does.
    ''' </summary>
    Private Sub frmMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        booProcessBuffer = False
    End Sub

    ''' <summary>
    ''' Runs the stream loop, and ends the program once the loop returns, which it does only when
    ''' the main window is gone: the loop runs inside a queued call of the message loop, and Mono's
    ''' message loop then loses the quit that closing the window posts.
    ''' </summary>
    Private Sub ProcessSerialUntilClosed()
        ProcessSerial_Std()
        End
    End Sub

    ''' <summary>
    ''' Writes text to the unit when the port is open. Nothing is sent, and nothing is said, when it
    ''' is closed.
    ''' </summary>
    Public Sub WriteCOM(ByVal strText As String)
        If comPort.IsOpen Then
            comPort.Write(strText)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the port's own thread: reads what has arrived and hands it to the UI thread, which
    ''' appends it to strBuffer for ProcessSerial_Std and ProcessSerial_Raw.
    ''' </summary>
    Private Sub comPort_DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs) Handles comPort.DataReceived
        Dim strReceived As String = ReadWaiting()
        If strReceived.Length > 0 Then
            Me.Invoke(New SetTextCallback(AddressOf SetText), strReceived)
        End If
    End Sub

    Private Sub SetText(ByVal [text] As String)
        strBuffer = strBuffer & [text]
    End Sub

    ''' <summary>
    ''' Reads the bytes that are waiting, one thread at a time. Under Mono ReadExisting waits for a
    ''' byte when none has arrived, so the port is read only when BytesToRead says there are some,
    ''' and a read that finds them gone ends at the port's ReadTimeout.
    ''' </summary>
    Private Function ReadWaiting() As String
        SyncLock comPort
            Try
                If comPort.BytesToRead > 0 Then
                    Return comPort.ReadExisting()
                End If
            Catch ex As TimeoutException
            End Try
        End SyncLock
        Return ""
    End Function

    ''' <summary>
    ''' Mono's SerialPort never raises DataReceived, so under Mono this thread, started when the
    ''' port opens, calls the same handler while bytes are waiting, and ends when the port closes.
    ''' </summary>
    Private Sub StartReceiveWatch()
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        comPort.ReadTimeout = 100
        Dim thrReceive As New System.Threading.Thread(AddressOf ReceiveWatch)
        thrReceive.IsBackground = True
        thrReceive.Start()
    End Sub

    Private Sub ReceiveWatch()
        Try
            Do While comPort.IsOpen
                If comPort.BytesToRead > 0 Then
                    comPort_DataReceived(comPort, Nothing)
                Else
                    System.Threading.Thread.Sleep(1)
                End If
            Loop
        Catch ex As Exception
            ' The port was closed, or the window with it, while it was being read.
        End Try
    End Sub

    ''' <summary>
    ''' Lights the on-screen key of the keyboard HID preview while the key is held; KeyUp clears it.
    ''' </summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If booKeyboardHIDPreview = True Then
            lblKey.Text = e.KeyCode
            Select Case e.KeyCode
                Case Keys.Left
                    Button94.BackColor = Color.Yellow
                Case Keys.Right
                    Button96.BackColor = Color.Yellow
                Case Keys.Up
                    Button93.BackColor = Color.Yellow
                Case Keys.Down
                    Button95.BackColor = Color.Yellow
                Case Keys.Enter
                    Button104.BackColor = Color.Yellow
                Case Keys.CapsLock
                    Button82.BackColor = Color.Yellow

                Case Keys.D0
                    Button37.BackColor = Color.Yellow
                Case Keys.D1
                    Button28.BackColor = Color.Yellow
                Case Keys.D2
                    Button29.BackColor = Color.Yellow
                Case Keys.D3
                    Button30.BackColor = Color.Yellow
                Case Keys.D4
                    Button31.BackColor = Color.Yellow
                Case Keys.D5
                    Button32.BackColor = Color.Yellow
                Case Keys.D6
                    Button33.BackColor = Color.Yellow
                Case Keys.D7
                    Button34.BackColor = Color.Yellow
                Case Keys.D8
                    Button35.BackColor = Color.Yellow
                Case Keys.D9
                    Button36.BackColor = Color.Yellow
                Case Keys.NumPad0
                    Button47.BackColor = Color.Yellow
                Case Keys.NumPad1
                    Button44.BackColor = Color.Yellow
                Case Keys.NumPad2
                    Button45.BackColor = Color.Yellow
                Case Keys.NumPad3
                    Button46.BackColor = Color.Yellow
                Case Keys.NumPad4
                    Button41.BackColor = Color.Yellow
                Case Keys.NumPad5
                    Button42.BackColor = Color.Yellow
                Case Keys.NumPad6
                    Button43.BackColor = Color.Yellow
                Case Keys.NumPad7
                    Button38.BackColor = Color.Yellow
                Case Keys.NumPad8
                    Button39.BackColor = Color.Yellow
                Case Keys.NumPad9
                    Button40.BackColor = Color.Yellow

                Case Keys.Q
                    Button1.BackColor = Color.Yellow
                Case Keys.W
                    Button2.BackColor = Color.Yellow
                Case Keys.E
                    Button3.BackColor = Color.Yellow
                Case Keys.R
                    Button4.BackColor = Color.Yellow
                Case Keys.T
                    Button5.BackColor = Color.Yellow
                Case Keys.Y
                    Button6.BackColor = Color.Yellow
                Case Keys.U
                    Button7.BackColor = Color.Yellow
                Case Keys.I
                    Button8.BackColor = Color.Yellow
                Case Keys.O
                    Button9.BackColor = Color.Yellow
                Case Keys.P
                    Button10.BackColor = Color.Yellow

                Case Keys.A
                    Button11.BackColor = Color.Yellow
                Case Keys.S
                    Button12.BackColor = Color.Yellow
                Case Keys.D
                    Button13.BackColor = Color.Yellow
                Case Keys.F
                    Button14.BackColor = Color.Yellow
                Case Keys.G
                    Button15.BackColor = Color.Yellow
                Case Keys.H
                    Button16.BackColor = Color.Yellow
                Case Keys.J
                    Button17.BackColor = Color.Yellow
                Case Keys.K
                    Button18.BackColor = Color.Yellow
                Case Keys.L
                    Button19.BackColor = Color.Yellow

                Case Keys.Z
                    Button20.BackColor = Color.Yellow
                Case Keys.X
                    Button21.BackColor = Color.Yellow
                Case Keys.C
                    Button22.BackColor = Color.Yellow
                Case Keys.V
                    Button23.BackColor = Color.Yellow
                Case Keys.B
                    Button24.BackColor = Color.Yellow
                Case Keys.N
                    Button25.BackColor = Color.Yellow
                Case Keys.M
                    Button26.BackColor = Color.Yellow
                Case Keys.Space
                    Button27.BackColor = Color.Yellow
                Case Keys.OemOpenBrackets
                    Button48.BackColor = Color.Yellow
                Case Keys.OemCloseBrackets
                    Button49.BackColor = Color.Yellow
                Case Keys.Back
                    Button52.BackColor = Color.Yellow
                Case Keys.OemMinus
                    Button50.BackColor = Color.Yellow
                Case Keys.Oemplus
                    Button51.BackColor = Color.Yellow
                Case Keys.OemSemicolon
                    Button53.BackColor = Color.Yellow
                Case Keys.Oemtilde
                    Button54.BackColor = Color.Yellow
                Case Keys.OemQuotes
                    Button55.BackColor = Color.Yellow
                Case Keys.Oemcomma
                    Button56.BackColor = Color.Yellow
                Case Keys.OemPeriod
                    Button57.BackColor = Color.Yellow
                Case Keys.OemQuestion
                    Button58.BackColor = Color.Yellow
                ' KeyCode reports ShiftKey for both left and right Shift, so both on-screen Shift
                ' buttons are lit together; Menu (Alt) and ControlKey below do the same for
                ' their pairs.
                Case Keys.ShiftKey
                    Button59.BackColor = Color.Yellow
                    Button83.BackColor = Color.Yellow
                Case Keys.Menu
                    Button60.BackColor = Color.Yellow
                    Button86.BackColor = Color.Yellow
                Case Keys.RWin
                    Button61.BackColor = Color.Yellow
                Case Keys.Apps
                    Button62.BackColor = Color.Yellow
                Case Keys.ControlKey
                    Button63.BackColor = Color.Yellow
                    Button84.BackColor = Color.Yellow
                Case Keys.Escape
                    Button65.BackColor = Color.Yellow
                Case Keys.F1
                    Button66.BackColor = Color.Yellow
                Case Keys.F2
                    Button67.BackColor = Color.Yellow
                Case Keys.F3
                    Button68.BackColor = Color.Yellow
                Case Keys.F4
                    Button69.BackColor = Color.Yellow
                Case Keys.F5
                    Button70.BackColor = Color.Yellow
                Case Keys.F6
                    Button71.BackColor = Color.Yellow
                Case Keys.F7
                    Button72.BackColor = Color.Yellow
                Case Keys.F8
                    Button73.BackColor = Color.Yellow
                Case Keys.F9
                    Button74.BackColor = Color.Yellow
                Case Keys.F10
                    Button75.BackColor = Color.Yellow
                Case Keys.F11
                    Button76.BackColor = Color.Yellow
                Case Keys.F12
                    Button77.BackColor = Color.Yellow
                Case Keys.Oem8
                    Button64.BackColor = Color.Yellow
                Case 999
                    Button81.BackColor = Color.Yellow
                Case Keys.F9
                    Button82.BackColor = Color.Yellow
                Case Keys.LWin
                    Button85.BackColor = Color.Yellow
                Case Keys.Scroll
                    Button79.BackColor = Color.Yellow
                Case Keys.Pause
                    Button80.BackColor = Color.Yellow
                Case Keys.Insert
                    Button87.BackColor = Color.Yellow
                Case Keys.Home
                    Button88.BackColor = Color.Yellow
                Case Keys.PageUp
                    Button89.BackColor = Color.Yellow
                Case Keys.Decimal
                    Button103.BackColor = Color.Yellow
                Case Keys.End
                    Button91.BackColor = Color.Yellow
                Case Keys.PageDown
                    Button92.BackColor = Color.Yellow
                Case Keys.NumLock
                    Button97.BackColor = Color.Yellow
                Case Keys.Divide
                    Button98.BackColor = Color.Yellow
                Case Keys.Multiply
                    Button99.BackColor = Color.Yellow
                Case Keys.Subtract
                    Button100.BackColor = Color.Yellow
                Case Keys.Add
                    Button101.BackColor = Color.Yellow
                Case Keys.Delete
                    Button90.BackColor = Color.Yellow
                Case Keys.OemPipe
                    Button105.BackColor = Color.Yellow

            End Select
        End If
    End Sub

End Class
