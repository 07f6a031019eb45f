' Keeps PSL hardware settings in public arrays, prepares a total CPU-usage counter at
' construction, and on load attaches three forms as MDI children, shows and tiles them, then calls
' Relabel_Raw_Data.
Partial Public Class frmTimeLockMDI
    Inherits System.Windows.Forms.Form

    Public proc As Process = Process.GetCurrentProcess()

    'PSL hardwares variables
    Public intPSLDownThresholds(5) As Integer
    ''' <summary>
    ''' Each array declared with upper bound 5 has six elements, indices 0 to 5.
    ''' </summary>
    Public intPSLUpThresholds(5) As Integer
    Public booButtonsInstalled(5) As Boolean
    Public strPSLHIDCharsToOutput(5) As String
    ''' <summary>
    ''' Declared with upper bound 2, so it holds three entries, indices 0 to 2.
    ''' </summary>
    Public strPSLHIDEventMarkCharsToOutput(2) As String
    Public intPSLTAREValues(5) As Integer
    Public intPSLCalibrationValues(5) As Integer
    Public dblPSLDelaytime As Double
    Public booReloadPSLFile As Boolean

    Public Shared version As String

    Private cpuCounter As PerformanceCounter


    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cpuCounter = New PerformanceCounter()
        cpuCounter.CategoryName = "Processor"
        cpuCounter.CounterName = "% Processor Time"
        cpuCounter.InstanceName = "_Total"
    End Sub


    Sub ShowWaitCursor()
        Me.UseWaitCursor = True
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets pending messages run so the cursor change appears before the UI thread
        ' blocks.
        Application.DoEvents()
    End Sub

    Sub ShowCursor()
        Me.UseWaitCursor = False
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    Private Sub frmTimeLockMDI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmTimeLockQUARORIXDataMDI.MdiParent = Me
        frmTimeLockExpGenMDI.MdiParent = Me
        frmTimeLockGraphMDI.MdiParent = Me

        frmTimeLockGraphMDI.Show()
        frmTimeLockQUARORIXDataMDI.Show()
        frmTimeLockExpGenMDI.Show()

        ' Tiling runs after all three Show calls so every child is laid out.
        Me.LayoutMdi(MdiLayout.TileHorizontal)

        Relabel_Raw_Data()
    End Sub

End Class
