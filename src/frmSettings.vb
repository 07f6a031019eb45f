' Designer-generated half of a settings form: it declares the form's buttons, text boxes, combo
' boxes, check boxes, timers and status-strip items, and a few form-level working fields. The
' constructor runs InitializeComponent, which creates the controls and assigns them to these
' fields. Dispose releases the component container and then hands off to the base Form. Every
' control field is WithEvents, so whenever a control is assigned to it, any Handles-clause handler
' is hooked up to that control's events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field stays Nothing until InitializeComponent assigns it, so no event handler
    ''' or other code may touch a control before the constructor has run.
    ''' </summary>
    Friend WithEvents cmdTest As System.Windows.Forms.Button
    Friend WithEvents cmdSendSettingsToQUARORIX As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update controls
    ''' without marshalling.
    ''' </summary>
    Friend WithEvents tmrInitialGetSettings As System.Windows.Forms.Timer
    Friend WithEvents Label49 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtSF0 through txtSF4 are a set of five boxes numbered 0 to 4, as are the txtCALcal and
    ''' txtWEG…N boxes further down.
    ''' </summary>
    Friend WithEvents txtSF4 As System.Windows.Forms.TextBox
    Friend WithEvents txtSF3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSF2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSF1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSF0 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtCALcal4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCALcal3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCALcal2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCALcal1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCALcal0 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents cboTTLIn1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents cboTTLIn2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents chkTIHC As System.Windows.Forms.CheckBox
    Friend WithEvents chkLEDC As System.Windows.Forms.CheckBox
    Friend WithEvents chkSTRC As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown exposes its Value as Decimal, so using it as an integer needs a conversion.
    ''' </summary>
    Friend WithEvents numHIDDebounceWindow As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The serial speed is free text here, so any numeric use needs a conversion, and that
    ''' conversion can fail on a non-numeric entry.
    ''' </summary>
    Friend WithEvents txtSerialSpeed As System.Windows.Forms.TextBox
    Friend WithEvents chkChannel5Installed As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel4Installed As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel3Installed As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel2Installed As System.Windows.Forms.CheckBox
    Friend WithEvents chkChannel1Installed As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The two status labels and the progress bar live inside StatusStrip1, and tmrHideProgressBar
    ''' is a separate timer declared alongside them.
    ''' </summary>
    Friend WithEvents lblStatusBar As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatusUpdate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents prgProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tmrHideProgressBar As System.Windows.Forms.Timer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtWEG4N As System.Windows.Forms.TextBox
    Friend WithEvents txtWEG3N As System.Windows.Forms.TextBox
    Friend WithEvents txtWEG2N As System.Windows.Forms.TextBox
    Friend WithEvents txtWEG1N As System.Windows.Forms.TextBox
    Friend WithEvents txtWEG0N As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSendAllSettings As System.Windows.Forms.TextBox
    Friend WithEvents cmdSendAllSettings As System.Windows.Forms.Button
    Friend WithEvents grpAllSettings As System.Windows.Forms.GroupBox
    Friend WithEvents grpSendAllSettings As System.Windows.Forms.Label
    Friend WithEvents txtRRPExamplePadSettings As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These form-level working fields are shared by every method of the form. They start as
    ''' Nothing or 0 and keep their last value between uses.
    ''' </summary>
    Dim strCommand As String
    Dim intStopCharPos3 As Integer
    Dim strVariable As String
    Dim strVariableValue As String
    Dim intVariableValue As Integer

    ''' <summary>
    ''' InitializeComponent must be the first call, because every control field is Nothing until it
    ''' runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose runs even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on the explicit-dispose path (disposing True), and
            ' only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
