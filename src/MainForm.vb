' Defines the main window as a partial Windows Forms class whose fields hold serial-port, polling,
' chart and logging state. Most numeric settings are read through RegisterReader.GetValue with
' fixed keys in field initializers, so those reads run during construction, before the constructor
' body and InitializeComponent. A thread-pool timer and three UI timers drive periodic work, and a
' SerialPort is declared WithEvents. The constructor prepares two points and two bitmaps, then
' builds the controls.
Imports System.IO.Ports
Imports System.Threading
Imports System.ComponentModel
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shadows hides the inherited shared Form.ActiveForm, so code that names MainForm.ActiveForm
    ''' reads this field instead, which is Nothing until something assigns it.
    ''' </summary>
    Public Shared Shadows ActiveForm As MainForm
    Public Config As AppConfig = New AppConfig()
    Dim ChartBuilder As ChartSeriesBuilder = New ChartSeriesBuilder()
    Dim PollTimer As System.Threading.Timer
    ''' <summary>
    ''' System.Threading.Timer runs this callback on a thread-pool thread, so PollTimer_Tick must
    ''' marshal to the UI thread before touching controls.
    ''' </summary>
    Dim PollCallback As TimerCallback = New TimerCallback(AddressOf PollTimer_Tick)
    Dim Shared DefaultMode As Byte
    ''' <summary>
    ''' CByte raises OverflowException when the stored value is outside 0 to 255, and that exception
    ''' aborts form construction; the same holds for every CByte setting in this class.
    ''' </summary>
    Public IdReplyLength As Byte = CByte(RegisterReader.GetValue(3512))
    Public SetReplyLength As Byte = CByte(RegisterReader.GetValue(3516))
    Public ReadReplyLength As Byte = CByte(RegisterReader.GetValue(3520))
    ''' <summary>
    ''' These Shared fields have one copy for all MainForm instances and start at zero.
    ''' </summary>
    Dim Shared LastCommand As Byte
    Dim Shared ErrorCode As Byte
    Dim Shared ReadyFlag As Byte
    Dim PlayState As Byte = CByte(RegisterReader.GetValue(3524))
    Dim Shared MaxLimit As UShort
    Dim Shared MinLimit As UShort
    ''' <summary>
    ''' CUShort fails in the same way on negative values or values above 65535.
    ''' </summary>
    Dim SampleInterval As UShort = CUShort(RegisterReader.GetValue(3528))
    Dim SensorTemperature As Single
    Dim ObjectTemperature As Single
    Public FrameLength As UShort
    ''' <summary>
    ''' FrameBuffer starts as Nothing, and FrameLength and ReplyLength start at zero, until code
    ''' assigns them.
    ''' </summary>
    Public FrameBuffer As Byte()
    Public ReplyLength As Integer

    Public HighByte As Short
    Public LowByte As Short
    Public DeviceId As Byte = CByte(RegisterReader.GetValue(3532))

    Dim LogFolder As String
    Dim LogFile As String
    ''' <summary>
    ''' Any nonzero stored value turns saving to file on.
    ''' </summary>
    Dim SaveToFile As Boolean = RegisterReader.GetValue(3536) <> 0
    ''' <summary>
    ''' Taken as stored, with no range check.
    ''' </summary>
    Dim LineNumber As Integer = RegisterReader.GetValue(3540)
    Dim LogLine As String
    Public PollReplyLength As Byte = CByte(RegisterReader.GetValue(3544))
    Dim ProtocolType As Byte = CByte(RegisterReader.GetValue(3548))

    Dim SensorOrigin As Point
    Dim RomWindowLocation As Point

    Dim PlayBitmap As Bitmap
    Dim StopBitmap As Bitmap

    Dim Components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch controls
    ''' directly, unlike PollTimer.
    ''' </summary>
    Friend WithEvents SensorTimer As System.Windows.Forms.Timer
    Friend WithEvents ScanTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' SerialPort raises DataReceived on a secondary thread, so any handler for it needs the same
    ''' marshalling to the UI thread as PollTimer_Tick.
    ''' </summary>
    Friend WithEvents ComPort As SerialPort
    Friend WithEvents FindComButton As Button
    Friend WithEvents PortStatusIcon As PictureBox
    Friend WithEvents CloseComButton As Button
    Friend WithEvents OpenComButton As Button
    Friend WithEvents ComPortList As ComboBox
    Friend WithEvents SensorChart As DataVisualization.Charting.Chart
    Friend WithEvents SensorCheckBox As CheckBox
    Friend WithEvents ObjectCheckBox As CheckBox
    Friend WithEvents ObjectLabel As Label
    Friend WithEvents OptionsGroup As GroupBox
    Friend WithEvents SensorLabel As Label
    Friend WithEvents ModuleGroup As GroupBox
    Friend WithEvents SensorListCheckBox As CheckBox
    Friend WithEvents ModuleListLabel As Label
    Friend WithEvents StatusLabel As Label
    Friend WithEvents ExpansionCheckBox As CheckBox
    Friend WithEvents PlayRadioButton As RadioButton
    Friend WithEvents StopRadioButton As RadioButton
    Friend WithEvents PlayIndicator As PictureBox
    Friend WithEvents TimeLabel As Label
    Friend WithEvents FileSaveCheckBox As CheckBox
    Friend WithEvents Ct485RadioButton As RadioButton
    Friend WithEvents Dtpml485RadioButton As RadioButton
    Friend WithEvents LaserButton As Button
    Friend WithEvents FirstPictureBox As PictureBox
    Friend WithEvents ValueLabel As Label
    Friend WithEvents UnitLabel As Label
    Friend WithEvents SecondPictureBox As PictureBox
    Friend WithEvents ConnectionLabel As Label
    Friend WithEvents TopBar As Panel
    Friend WithEvents DistanceLabel As Label
    Friend WithEvents ExitIcon As PictureBox
    Friend WithEvents GraphIcon As PictureBox
    Friend WithEvents ReadingLabel As Label
    Friend WithEvents ThirdPictureBox As PictureBox
    Friend WithEvents FiveSecondTimer As System.Windows.Forms.Timer
    Friend WithEvents MainPanel As Panel
    Friend WithEvents TitleLabel As Label
    Friend WithEvents ModeLabel As Label
    Friend WithEvents FifthPictureBox As PictureBox
    Friend WithEvents HeadingLabel As Label
    Friend WithEvents SecondChart As DataVisualization.Charting.Chart
    Friend WithEvents FrequencyLabel As Label
    Friend WithEvents CountLabel As Label

    ''' <summary>
    ''' Field initializers, including every RegisterReader.GetValue call, run before this body. New
    ''' Bitmap(image) makes an independent copy, so the form owns PlayBitmap and StopBitmap
    ''' separately from the resource images, and both exist before InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        SensorOrigin = New Point()
        RomWindowLocation = New Point()
        PlayBitmap = New Bitmap(Resources.usb_blue)
        StopBitmap = New Bitmap(Resources.usb_red)
        InitializeComponent()
    End Sub
End Class
