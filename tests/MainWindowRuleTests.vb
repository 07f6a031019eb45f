Imports QUARORIX

''' <summary>
''' The rules the main window's force mode rests on: the base-71 forces, the threshold that makes
''' a press, and the stream cutoff that ends it. Lines are handed to frmMain as its receive path
''' hands them, while the pad itself is quiet in command mode.
''' </summary>
Public Class MainWindowRuleTests

    Private Shared ReadOnly Property frmMain As frmMain
        Get
            Return QUARORIX.My.MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary>
    ''' Writes a force in the pad's two base-71 digits.
    ''' </summary>
    Friend Shared Function Base71(ByVal intGrams As Integer) As String
        Return Chr(48 + intGrams \ 71) & Chr(48 + intGrams Mod 71)
    End Function

    Private Shared Sub Receive(ByVal strText As String)
        Dim mtdSetText = GetType(frmMain).GetMethod("SetText", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        UiThread.Run(Sub() mtdSetText.Invoke(frmMain, {strText}))
    End Sub

    <Fact>
    Public Sub ForcesAreTwoBase71DigitsMostSignificantFirst()
        Module1.LoadBase71ConversionArray()
        Assert.Equal(0, Module1.ToWeight("00"))
        Assert.Equal(71, Module1.ToWeight("10"))
        Assert.Equal(850, Module1.ToWeight(";u"))
        Assert.Equal(5040, Module1.ToWeight("vv"))
        Assert.Equal("ZZ", frmMain.Base36.Encode(1295))
        Assert.Equal(1295L, frmMain.Base36.Decode("zz"))
    End Sub

    <Fact>
    Public Sub APressStartsAboveItsThresholdAndTheCutoffEndsIt()
        MainWindowTests.Connect()
        UiThread.Run(
            Sub()
                frmMain.ToolStripButtonStop.PerformClick()
                If Not frmMain.IndividualButtonDataToolStripMenuItem.Checked Then frmMain.IndividualButtonDataToolStripMenuItem.PerformClick()
                If Not frmMain.IndividualButtonSampleCountsToolStripMenuItem.Checked Then frmMain.IndividualButtonSampleCountsToolStripMenuItem.PerformClick()
                frmMain.swiButton1.Value = False
                frmMain.txtD1.Text = ""
                Module1.strLastCommandSent = "RUNE"
            End Sub)
        Dim intThreshold As Integer = UiThread.Run(Function() Module1.intButtonDownThresholds(1))
        ' An empty line and a short reply are no samples. A force equal to the threshold is no
        ' press; TTL status 3 lights both inputs.
        Receive(vbLf & "OK" & vbLf & Base71(intThreshold) & "000000003" & vbLf)
        Assert.True(UiThread.WaitFor(Function() frmMain.ledTTLin1.Value And frmMain.ledTTLin2.Value, 5))
        UiThread.Run(Sub() Assert.False(frmMain.swiButton1.Value))
        Receive(Base71(intThreshold + 1) & "000000000" & vbLf & Base71(400) & "000000000" & vbLf & Base71(90) & "000000000" & vbLf)
        Assert.True(UiThread.WaitFor(Function() frmMain.txtM1.Text = "400", 5))
        UiThread.Run(
            Sub()
                Assert.Equal(CStr(intThreshold + 1), frmMain.txtD1.Text)
                Assert.False(frmMain.ledTTLin1.Value)
            End Sub)
        ' No more samples above the threshold: two cutoff ticks later the press is over.
        Assert.True(UiThread.WaitFor(Function() frmMain.txtU1.Text = "90", 5))
        UiThread.Run(
            Sub()
                Assert.False(frmMain.swiButton1.Value)
                Assert.Equal("3", frmMain.lblButton1DataPoints.Text)
                Module1.strLastCommandSent = "X"
            End Sub)
    End Sub

End Class
