' Holds the main form's state flags, counters and buffers, and builds the form through
' InitializeComponent. Dispose frees the components container before the base form cleans up.
Imports FarPoint
Imports FarPoint.Win
Imports FarPoint.Excel
Imports System.Data.OleDb
Imports QUARORIX.SplineGuestimator

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Variables"
    Dim intStartCharPos As Integer = 1
    Dim intCommandCount As Integer = 5
    Dim booProcessBuffer As Boolean = True
    Dim intSerialStatus As Integer = 0
    Dim booDebug As Boolean = False
    Dim strLastInputHexValue As String = "00"
    Dim booReset As Boolean = False
    Dim booSentFromTerminal As Boolean = False
    ''' <summary>
    ''' An upper bound of 1001 gives 1002 slots, indexed 0 to 1001.
    ''' </summary>
    Dim strTimingTestData As String() = New String(1001) {}
    Dim booAutoTest As Boolean = False
    Dim booDebugging As Boolean = False
    Dim booFirstRun As Boolean = True
    Dim booStreaming As Boolean = False
    Dim intStreamInactiveTriggerCount = 0
    Dim booDown1PressureFound As Boolean = False
    ''' <summary>
    ''' An upper bound of 100 gives 101 entries, indexed 0 to 100.
    ''' </summary>
    Dim intWeighingSmoothing(100) As Integer
    Dim booRunnerPSLActive As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
