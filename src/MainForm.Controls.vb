' Holds the form's controls, timers and serial port as WithEvents fields, so event handlers
' elsewhere in the partial class can bind to them with Handles clauses. The fields are Friend,
' apart from the two charts. PollTimer_Tick takes an untyped state object, converts it to a
' Boolean and hands that flag to ReadFrame, so the caller decides the flag through whatever state
' it supplies.
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these are WithEvents, any Handles-bound handler follows whatever instance is stored
    ''' in the field, and assigning a new timer moves the handlers to it.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    ''' <summary>
    ''' SerialPort raises DataReceived and its other events on a worker thread rather than the UI
    ''' thread.
    ''' </summary>
    Friend WithEvents SerialPort1 As IO.Ports.SerialPort
    Friend WithEvents Bt_Find_COM As System.Windows.Forms.Button
    Friend WithEvents PictureBox_PORT_STATUS As System.Windows.Forms.PictureBox
    Friend WithEvents Bt_COM_CLOSE As System.Windows.Forms.Button
    Friend WithEvents Bt_COM_OPEN As System.Windows.Forms.Button
    Friend WithEvents ComboBox_COMLIST As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Public rather than Friend, so code outside this assembly can reach the chart too; Chart2 is
    ''' declared the same way.
    ''' </summary>
    Public WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents CheckBox_Sensor As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_OBJECT As System.Windows.Forms.CheckBox
    Friend WithEvents LB_OBJECT As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents LB_SENSOR As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_SensorList As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Module_List As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_EXPANSION As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton_PLAY As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_STOP As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_FILE_SAVE As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton_CT_485 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_DTPML_485 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_LASER As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LB_CONNECTION As System.Windows.Forms.Label
    Friend WithEvents TOP_bar As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox_exit As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_5sec As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Chart2 As DataVisualization.Charting.Chart
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' The single Object parameter and lack of a return value match the TimerCallback delegate
    ''' shape. CBool maps Nothing or 0 to False and 1 or "True" to True. A state that cannot convert
    ''' throws InvalidCastException before ReadFrame runs.
    ''' </summary>
    Private Sub PollTimer_Tick(state As Object)
        ReadFrame(CBool(state))
    End Sub
End Class
