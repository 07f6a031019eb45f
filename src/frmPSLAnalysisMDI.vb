Option Strict On

Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Excel
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPSLAnalysisMDI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button3GraphDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button4GraphDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5GraphDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdFreeMemory As System.Windows.Forms.Button
    Friend WithEvents CopyPSLFileMetaDataSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertPSLFileToTabFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblRAMCPU As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SplitPSLFileIntoEqualPartspslToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "Cpu Name"
	'          Quote the Microsoft description for PerformanceCounterCategoryType -
	'          "Specifies whether a performance counter category can have more than one instance." 
	'    Microsoft also say of the MultiInstance 
	'          "...instances can monitor counters on processes, application domains, objects, 
	'          devices, and so on." 
	'Declare a PerformanceCounter object and a Process object that can be 
	' referenced in form
	' scope.
	Protected cpuCounter As PerformanceCounter

	''' <summary>
	''' Dispose below does not release this writer, so code that opens it is responsible for closing
	''' it.
	''' </summary>
	Private file As System.IO.StreamWriter
#End Region

	Private strPSLFirmwareVersion As String
	Private intPSLCalibrationWeight As Integer
	Private booPSLConstantlyStreamEnabled As Boolean
	Private booPSLStreamOnlyWhenThresholdReachedEnabled As Boolean
	Private booPSLTTLOutputsEnabled As Boolean
	Private booPSLLEDOuputsEnabled As Boolean
	Private booPSLTTLEventMarkersToHIDEnabled As Boolean
	Private lngDataRows As Long
	Private lngLineCounter As Long

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees that the base form still disposes its handle and controls,
        ' even if disposing a component throws.
        Try
            ' disposing is False when this runs from the finalizer, and other managed objects may
            ' already be finalized then. So components are released only on an explicit Dispose.
            ' components stays Nothing when no designer component was added, which is why the
            ' Nothing check is needed.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run last, after the components are released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
