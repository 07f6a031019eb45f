Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's windows on one UI thread of their own for the whole test run, as the
''' program's message loop does, and closes each message box the program shows, keeping its text.
''' </summary>
Public Module UiThread

    Private frmHost As Form
    Public ReadOnly lstMessages As New List(Of String)

    Private Sub Start()
        If frmHost IsNot Nothing Then Exit Sub
        ' The main window lists the ports as it loads, so the pad's port exists before any window.
        PadStandIn.Start()
        Dim evtReady As New ManualResetEvent(False)
        Dim exFailed As Exception = Nothing
        Dim thrUi As New Thread(
            Sub()
                Try
                    ' Mono answers an exception that no handler takes with Application.Exit, which
                    ' closes the program's windows. The end of the test run aborts this thread, and
                    ' the main window closing then would end the program (End) while the run is
                    ' ending, which waits for this thread for ever. The exception is kept instead.
                    AddHandler Application.ThreadException, AddressOf KeepException
                    frmHost = New Form()
                    Dim hndHost As IntPtr = frmHost.Handle
                    Dim tmrCloser As New System.Windows.Forms.Timer()
                    tmrCloser.Interval = 100
                    AddHandler tmrCloser.Tick, AddressOf CloseMessageBoxes
                    tmrCloser.Start()
                Catch ex As Exception
                    ' No display, for one: every test then says so rather than waiting for ever.
                    exFailed = ex
                    frmHost = Nothing
                End Try
                evtReady.Set()
                If exFailed Is Nothing Then Application.Run()
            End Sub)
        thrUi.SetApartmentState(ApartmentState.STA)
        thrUi.IsBackground = True
        thrUi.Start()
        evtReady.WaitOne()
        If exFailed IsNot Nothing Then Throw New InvalidOperationException("The UI thread did not start", exFailed)
    End Sub

    ''' <summary>
    ''' Runs the action on the UI thread and returns when it has finished.
    ''' </summary>
    Public Sub Run(ByVal actAction As Action)
        WaitForMessageBoxesToClose()
        frmHost.Invoke(actAction)
    End Sub

    Public Function Run(Of T)(ByVal fncFunction As Func(Of T)) As T
        WaitForMessageBoxesToClose()
        Return CType(frmHost.Invoke(fncFunction), T)
    End Function

    ' A message box that is open makes the program's other windows refuse clicks until it closes.
    Private Sub WaitForMessageBoxesToClose()
        Start()
        Dim fncOpen As Func(Of Boolean) = Function() Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Name = "MessageBoxForm")
        Do While CBool(frmHost.Invoke(fncOpen))
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Waits, letting the UI thread work, until the condition holds or the seconds pass.
    ''' </summary>
    Public Function WaitFor(ByVal fncCondition As Func(Of Boolean), Optional ByVal intSeconds As Integer = 20) As Boolean
        Dim swWait As Stopwatch = Stopwatch.StartNew()
        Do While swWait.Elapsed.TotalSeconds < intSeconds
            If Run(fncCondition) Then Return True
            Thread.Sleep(100)
        Loop
        Return False
    End Function

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frmOpen.GetType().Name = "MessageBoxForm" Then
                Dim fldText = frmOpen.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                SyncLock lstMessages
                    lstMessages.Add(frmOpen.Text & ": " & If(fldText Is Nothing, "", CStr(fldText.GetValue(frmOpen))))
                End SyncLock
                frmOpen.Close()
            End If
        Next
    End Sub

    Private Sub KeepException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        SyncLock lstMessages
            lstMessages.Add("Exception: " & e.Exception.Message)
        End SyncLock
    End Sub

    Public Function MessagesShown() As String
        SyncLock lstMessages
            Return String.Join(vbLf, lstMessages)
        End SyncLock
    End Function

End Module
