''' <summary>
''' Starts the pad's stand-in (stubs/Pad) once for the test run behind a pseudo-terminal that
''' SerialPort.GetPortNames lists, and presses its buttons through its press file.
''' </summary>
Public Module PadStandIn

    ' Named after this test run's process, so that test runs side by side don't share a pad.
    Public ReadOnly strPort As String = "/dev/ttyUSB9" & Process.GetCurrentProcess().Id
    Public ReadOnly strPressFile As String = "/tmp/quarorix-test-pad" & Process.GetCurrentProcess().Id & ".in"
    Private prcSocat As Process

    ''' <summary>
    ''' The checkout's top folder, four levels above tests/bin/Debug/net48.
    ''' </summary>
    Public Function RootFolder() As String
        Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    End Function

    Public Sub Start()
        If prcSocat IsNot Nothing Then Exit Sub
        File.WriteAllText(strPressFile, "")
        Dim strPad As String = Path.Combine(RootFolder(), "stubs", "Pad", "bin", "Debug", "net48", "Pad.exe")
        Dim psiSocat As New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & strPort & " EXEC:""mono " & strPad & " " & strPressFile & """")
        psiSocat.UseShellExecute = False
        prcSocat = Process.Start(psiSocat)
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not prcSocat.HasExited Then prcSocat.Kill()
        Dim swWait As Stopwatch = Stopwatch.StartNew()
        Do Until File.Exists(strPort) Or swWait.Elapsed.TotalSeconds > 10
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' Hands the stand-in a line such as "press 2 850 300" or "ttl 1 on".
    ''' </summary>
    Public Sub Send(ByVal strLine As String)
        File.AppendAllText(strPressFile, strLine & vbLf)
    End Sub

End Module
