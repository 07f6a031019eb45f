Imports QUARORIX

''' <summary>
''' The main window's jobs, through frmMain as the program creates it (My.Forms' default
''' instance), against the pad's stand-in.
''' </summary>
Public Class MainWindowTests

    Private Shared ReadOnly Property frmMain As frmMain
        Get
            Return QUARORIX.My.MyProject.Forms.frmMain
        End Get
    End Property

    <Fact>
    Public Sub J1_StartFillsPortSpeedAndPollingLists()
        PadStandIn.Start()
        UiThread.Run(Sub() frmMain.Show())
        UiThread.Run(
            Sub()
                Assert.Contains(PadStandIn.strPort, frmMain.cboCOMPort.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                Assert.Equal({"230400", "115200"}, frmMain.cboCOMSpeed.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
                Assert.Equal("230400", frmMain.cboCOMSpeed.Text)
                Assert.Equal(255, frmMain.cboPollingRate.Items.Count)
                Assert.Equal({"Standard", "Raw Serial to CSV"}, frmMain.ToolStripComboRaw.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
                Assert.True(frmMain.ledNotConnected.Value)
            End Sub)
    End Sub

End Class
