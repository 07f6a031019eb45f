' Declares the designer-built main window: a Windows Forms form whose menu items, toolbar buttons,
' status strip labels, progress bar, hide timer and debug button are held as WithEvents fields so
' that event handlers can attach to them with Handles clauses. The Dispose override releases the
' designer's component container, then hands off to the base form. The plain fields after the
' controls are form-wide state shared by the class's methods. They cover stream readers and
' writers for the PSL, CSV and temporary files, the current line text for each file, line
' counters, and flags named after PSL options.
Imports System.IO
Imports System
Imports FarPoint.Win     'Allows the program to reference the FarPoint Spread code
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

Imports System.Windows.Forms
Imports System.ComponentModel
Imports FarPoint.Win.Spread.Model
Imports Excel = FarPoint.Excel
Imports System.Threading
Imports System.Diagnostics
Imports NationalInstruments.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTimeLockMDI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the form's own handle is still released.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not during
            ' finalization; components stays Nothing when the designer created no container-owned
            ' parts.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new object to one of these fields moves every Handles binding
    ''' from the old control to the new one.
    ''' </summary>
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToCSVFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatusBar As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatusUpdate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents prgProgressBar As System.Windows.Forms.ToolStripProgressBar
    ''' <summary>
    ''' This is a System.Windows.Forms.Timer, so its Tick event runs on the UI thread and can touch
    ''' prgProgressBar and the status labels directly, without Invoke.
    ''' </summary>
    Friend WithEvents tmrHideProgressBar As System.Windows.Forms.Timer
    Friend WithEvents OpenPSURPLFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tooToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonTimeLock As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripGraph As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyExperimentDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyQUARORIXLogTimelockedDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyGraphToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportExperimentSpreadsheetToTABToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimelockExperimentDataToQUARORIXLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonForceActivityPlottedAgainstQUARORIXLogSampleNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportExperimentSpreadsheetToExcelFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DefaultPositonsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButtonOpenPSLFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonOpenExperimentFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertPSLFileToTABFiletxtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblRAMCPU As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdDebug As System.Windows.Forms.Button


    ''' <summary>
    ''' A bare Dim at class level makes the field Private, so each form instance holds its own copy
    ''' that only this class can reach.
    ''' </summary>
    Dim strStartupPath As String
    ''' <summary>
    ''' Readers and writers kept as fields stay open across method calls and keep their file handles
    ''' until they are closed or disposed.
    ''' </summary>
    Dim filPSLFile As System.IO.StreamReader
    Dim filPSLFile2 As System.IO.StreamReader
    Dim filCSVFile As System.IO.StreamReader
    Dim filTMPFile As System.IO.StreamWriter
    Dim strPSLTemp As String
    Dim strOldPSLTemp As String
    Dim strCSVTemp As String 'String used to hold each row of the CSV file temporarily
    Dim strTLFTemp As String 'String used to hold each row of the experiment data spreadsheet temporarily
    ''' <summary>
    ''' This counter is a 64-bit Long, while the CSV and TLF counters are 32-bit Integers that throw
    ''' OverflowException past 2,147,483,647 under VB's default overflow checking.
    ''' </summary>
    Dim lngPSLFileLineCounter As Long
    Dim intCSVFileLineCounter As Integer
    Dim intTLFFileLineCounter As Integer
    ''' <summary>
    ''' VB names are case-insensitive, so an unqualified File inside this class resolves to this
    ''' field; the System.IO.File type must be written fully qualified here.
    ''' </summary>
    Dim file As System.IO.StreamWriter
    Dim strPSLFirmwareVersion As String
    Dim intPSLCalibrationWeight As Integer
    ''' <summary>
    ''' Boolean fields start as False and Integer fields start at 0 until code assigns them, so an
    ''' unread setting looks the same as a disabled one.
    ''' </summary>
    Dim booPSLConstantlyStreamEnabled As Boolean
    Dim booPSLStreamOnlyWhenThresholdReachedEnabled As Boolean
    Dim booPSLTTLOutputsEnabled As Boolean
    Dim booPSLLEDOuputsEnabled As Boolean
    Dim booPSLTTLEventMarkersToHIDEnabled As Boolean
    Dim lngDataRows As Long
    Dim strTABFilename As String
End Class
