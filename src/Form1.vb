Imports NCD.NCDComponent
Imports System.Threading
Imports System.IO.Ports
Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    'variables for timers for temp logging
    Private TimerCountPrimary As Integer
    Private TimerCountPrimaryOFF As Integer
    Private TimerCountSecondary As Integer
    ''' <summary>
    ''' All the counters start at zero when the form is created and are only advanced by the timer
    ''' handlers.
    ''' </summary>
    Private timercount As Integer
    Private timercountwarning As Integer
    'variables for ambient, Primary and Secondary temps and values of temperature readouts
    Private PrimaryT As Double  'this is for the Primary T=(integer value from AD)*0.0845-20.7
    Private SecondaryT As Double    ' this is for the Secondary
    Private FansT As Double     'this is for the Fans
    Private nmAmbient As Decimal, nmPrimary As Decimal, nmSecondary As Decimal
    Private Count As Integer    'variables for timers
    Private Counts As Integer
    Private FansPercent As Decimal  'this is the input from the percentages for the duty cycles from each control bar
    Private PrimaryPercent As Double
    Private FansDC As Double        'this is the 'percentage' divides by 10 to be output
    Private PrimaryDC As Integer
    Private SecondaryDC As Double
    Private KA As Double, KP As Double, KS As Double  'these variables store the value read from the ADs
    Private Ambient10bitADReadout As Double, Primary10bitADReadout As Double, Secondary10bitADReadout As Double
    Private buffer1 As Integer                      'used to store the 4th through 11th digits from the primary and secondary commands
    Private FansOn As Double, FansOFF As Double     'these are the raw values from the ADACHNLs when the fans are on or off for the ambient sensing
    Private buffer2 As Integer                      'used to store the values from the fans ad when adjusting the fan dc
    Private buffer3 As String
    Private k4a As Double, k4b As Double, k4c As Double, k4d As Double
    Private Sim As String
    Private _EmptyText As String            'backs EmptyText, never set
    Private ResourceFilePathPrefix As String
    Private timercountmain As Integer
    Private AJ1 As Double, AJ2 As Double, AJ3 As Double, AJ4 As Double, AJ5 As Double, AJ6 As Double
    Private PJ1 As Double, PJ2 As Double, PJ3 As Double, PJ4 As Double, PJ5 As Double, PJ6 As Double
    Private SJ1 As Double, SJ2 As Double, SJ3 As Double, SJ4 As Double, SJ5 As Double, SJ6 As Double   'variables for running averages
    Private A1 As Double, AMax As Double, AMin As Double, A3 As Double      'variables for checking the alarm values
    Private P1 As Double, PMax As Double, PMin As Double, P3 As Double      'these are set always when the values are changed and the main timer check them and alarms if necessary
    Private S1 As Double, SMax As Double, SMin As Double, S3 As Double
    ''' <summary>
    ''' Dim at class level declares Private fields. Both are untyped arrays, so their elements come
    ''' back as Object.
    ''' </summary>
    Dim myPort As System.Array, Port As System.Array
    Dim NoPortFound As String 'variable to store a message to the user if no serial ports are detected
    ''' <summary>
    ''' The array is Public and typed As Object, so calls through its elements are late-bound and
    ''' are only checked at run time.
    ''' </summary>
    Public NCDComponent() As Object     'this object is used to call one of the serial commands
    ' Used for waiting.
    Private ReadOnly _resetEvent As New AutoResetEvent(False)

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because every WithEvents
    ''' field below stays Nothing until it assigns them. Code added to this constructor belongs
    ''' after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form still releases its window handle and child
        ' controls, even if disposing one of the components throws.
        Try
            ' Components are released only on an explicit Dispose, not on finalization. The
            ' container can be Nothing when no component was registered with it.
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
    ''' Assigning a new instance to any WithEvents field moves its Handles-bound event handlers to
    ''' that instance, and assigning Nothing detaches them. The type here is written with its
    ''' namespace so it is not mistaken for the NCDComponent field of this class.
    ''' </summary>
    Friend WithEvents NcdComponent1 As NCD.NCDComponent
    Friend WithEvents btnSecondaryHeaterON As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' SerialPort raises DataReceived and ErrorReceived on a worker thread, so handlers for this
    ''' port must marshal through Invoke before touching any control on the form.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents stConnection As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnFansOFF As System.Windows.Forms.Button
    Friend WithEvents btnSecondaryHeaterOFF As System.Windows.Forms.Button
    Friend WithEvents btnPrimaryHeaterON As System.Windows.Forms.Button
    Friend WithEvents btnPrimaryHeaterOFF As System.Windows.Forms.Button
    Friend WithEvents rbtnOFF As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAuto As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnManual As System.Windows.Forms.RadioButton
    Friend WithEvents AmbientC As System.Windows.Forms.Label
    Friend WithEvents lbError As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms timers tick on the UI thread, so their handlers can update labels and pictures
    ''' directly. A tick that blocks, for example on a serial read, also freezes the form.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnFansON As System.Windows.Forms.Button
    Friend WithEvents Ambient As System.Windows.Forms.Label
    Friend WithEvents Primary As System.Windows.Forms.Label
    Friend WithEvents PrimaryC As System.Windows.Forms.Label
    Friend WithEvents Secondary As System.Windows.Forms.Label
    Friend WithEvents SecondaryC As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents lblPrimaryTimer As System.Windows.Forms.Label
    Friend WithEvents lblSecondarytimer As System.Windows.Forms.Label
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picALLOFF As System.Windows.Forms.PictureBox
    Friend WithEvents picFansON As System.Windows.Forms.PictureBox
    Friend WithEvents picSecondaryHeaterON As System.Windows.Forms.PictureBox
    Friend WithEvents picPrimaryHeaterON As System.Windows.Forms.PictureBox
    Friend WithEvents picHeatersALLON As System.Windows.Forms.PictureBox
    Friend WithEvents picFansONSecondaryON As System.Windows.Forms.PictureBox
    Friend WithEvents stRelay As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stPrimaryRelays As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stSecondaryRelay As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stUpdate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpTemps As System.Windows.Forms.GroupBox
    Friend WithEvents AlarmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAlarmON As System.Windows.Forms.Label
    Friend WithEvents picbxAlarminProgress As System.Windows.Forms.PictureBox
    Friend WithEvents lblLoggingEnabled As System.Windows.Forms.Label
    Friend WithEvents btnAuxON As System.Windows.Forms.Button
    Friend WithEvents btnAuxOFF As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SerialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFansT As System.Windows.Forms.Label
    Friend WithEvents lblHeater As System.Windows.Forms.Label
    Friend WithEvents lblTargetTemperature As System.Windows.Forms.Label
    Friend WithEvents lblSecondaryT As System.Windows.Forms.Label
    Friend WithEvents lblPrimaryT As System.Windows.Forms.Label
    Friend WithEvents rbtnFahrenheit As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnCelsius As System.Windows.Forms.RadioButton
    Friend WithEvents lblFans As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TemperatureChartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSimModeWarning As System.Windows.Forms.Label
    Friend WithEvents lblStar As System.Windows.Forms.Label
    Friend WithEvents Timer7 As System.Windows.Forms.Timer
    Friend WithEvents MiniTCSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWindowsMediaPlayer2 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents LoggingChartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
