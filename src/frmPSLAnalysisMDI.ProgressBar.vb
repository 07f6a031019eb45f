' Shows how far a count has got through a total on the form's progress bar, in steps of five
' percent. Each time the whole percentage changes, it also refreshes the RAM and CPU figures and
' processes pending window messages. The last percentage shown is kept in form-level state, so
' repeated calls that report the same percentage do nothing.
Option Explicit On

Partial Public Class frmPSLAnalysisMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both arguments are Object, so the comparisons and the division are late-bound. A zero value
    ''' or a zero total skips all work, so a first report of 0 leaves the bar untouched.
    ''' </summary>
    Public Sub MainProgressBar(ByVal lngProgressValue As Object, ByVal lngProgressOutOf As Object)
        If lngProgressValue <> 0 And lngProgressOutOf <> 0 Then
            ' Int truncates before CInt, so 7 of 50 gives 14 rather than being rounded.
            intProgressPercentage = CInt(Int((lngProgressValue / lngProgressOutOf) * 100))

            ' A percentage above 100, or one equal to the last stored value, is ignored.
            If intProgressPercentageLastVal <> intProgressPercentage And intProgressPercentage <= 100 Then
                ' Each case rounds up to the next multiple of five: 14 shows as 15, and 1 of 500
                ' truncates to 0, which shows as 5.
                Select Case intProgressPercentage
                    Case 0 To 5
                        prgProgressBar.Value = 5
                        UpdateRAMCPUUsage()
                    Case 6 To 10
                        prgProgressBar.Value = 10
                        UpdateRAMCPUUsage()
                    Case 11 To 15
                        prgProgressBar.Value = 15
                        UpdateRAMCPUUsage()
                    Case 16 To 20
                        prgProgressBar.Value = 20
                        UpdateRAMCPUUsage()
                    Case 21 To 25
                        prgProgressBar.Value = 25
                        UpdateRAMCPUUsage()
                    Case 26 To 30
                        prgProgressBar.Value = 30
                        UpdateRAMCPUUsage()
                    Case 31 To 35
                        prgProgressBar.Value = 35
                        UpdateRAMCPUUsage()
                    Case 36 To 40
                        prgProgressBar.Value = 40
                        UpdateRAMCPUUsage()
                    Case 41 To 45
                        prgProgressBar.Value = 45
                        UpdateRAMCPUUsage()
                    Case 46 To 50
                        prgProgressBar.Value = 50
                        UpdateRAMCPUUsage()
                    Case 51 To 55
                        prgProgressBar.Value = 55
                        UpdateRAMCPUUsage()
                    Case 56 To 60
                        prgProgressBar.Value = 60
                        UpdateRAMCPUUsage()
                    Case 61 To 65
                        prgProgressBar.Value = 65
                        UpdateRAMCPUUsage()
                    Case 66 To 70
                        prgProgressBar.Value = 70
                        UpdateRAMCPUUsage()
                    Case 71 To 75
                        prgProgressBar.Value = 75
                        UpdateRAMCPUUsage()
                    Case 76 To 80
                        prgProgressBar.Value = 80
                        UpdateRAMCPUUsage()
                    Case 81 To 85
                        prgProgressBar.Value = 85
                        UpdateRAMCPUUsage()
                    Case 86 To 90
                        prgProgressBar.Value = 90
                        UpdateRAMCPUUsage()
                    Case 91 To 95
                        prgProgressBar.Value = 95
                        UpdateRAMCPUUsage()
                    Case 96 To 100
                        prgProgressBar.Value = 100
                        UpdateRAMCPUUsage()
                End Select

                ' This is stored even when no case matched, as with a negative percentage.
                intProgressPercentageLastVal = intProgressPercentage
                prgProgressBar.Invalidate()
                ' Runs pending window messages before returning to the caller, including the
                ' repaint that Invalidate requested.
                Application.DoEvents()
            Else
                Exit Sub
            End If
        End If
    End Sub
End Class
