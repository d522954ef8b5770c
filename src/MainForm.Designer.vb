Partial Public NotInheritable Class MainForm

    'NOTE: only the controls that the program uses are laid out here.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As New DataVisualization.Charting.ChartArea()
        Dim Series1 As New DataVisualization.Charting.Series()
        Dim Series2 As New DataVisualization.Charting.Series()
        Me.Components = New System.ComponentModel.Container()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.Components)
        Me.ComboBox_COMLIST = New System.Windows.Forms.ComboBox()
        Me.Bt_Find_COM = New System.Windows.Forms.Button()
        Me.Bt_COM_OPEN = New System.Windows.Forms.Button()
        Me.Bt_COM_CLOSE = New System.Windows.Forms.Button()
        Me.LB_CONNECTION = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.RadioButton_PLAY = New System.Windows.Forms.RadioButton()
        Me.RadioButton_STOP = New System.Windows.Forms.RadioButton()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.LB_OBJECT = New System.Windows.Forms.Label()
        Me.LB_SENSOR = New System.Windows.Forms.Label()
        Me.CheckBox_OBJECT = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Sensor = New System.Windows.Forms.CheckBox()
        Me.CheckBox_SensorList = New System.Windows.Forms.CheckBox()
        Me.CheckBox_EXPANSION = New System.Windows.Forms.CheckBox()
        Me.CheckBox_FILE_SAVE = New System.Windows.Forms.CheckBox()
        Me.Chart1 = New DataVisualization.Charting.Chart()
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 9600
        '
        'ComboBox_COMLIST
        '
        Me.ComboBox_COMLIST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_COMLIST.Location = New System.Drawing.Point(12, 12)
        Me.ComboBox_COMLIST.Name = "ComboBox_COMLIST"
        Me.ComboBox_COMLIST.Size = New System.Drawing.Size(140, 24)
        '
        'Bt_Find_COM
        '
        Me.Bt_Find_COM.Location = New System.Drawing.Point(160, 11)
        Me.Bt_Find_COM.Name = "Bt_Find_COM"
        Me.Bt_Find_COM.Size = New System.Drawing.Size(75, 26)
        Me.Bt_Find_COM.Text = "FIND"
        '
        'Bt_COM_OPEN
        '
        Me.Bt_COM_OPEN.Location = New System.Drawing.Point(240, 11)
        Me.Bt_COM_OPEN.Name = "Bt_COM_OPEN"
        Me.Bt_COM_OPEN.Size = New System.Drawing.Size(75, 26)
        Me.Bt_COM_OPEN.Text = "OPEN"
        '
        'Bt_COM_CLOSE
        '
        Me.Bt_COM_CLOSE.Enabled = False
        Me.Bt_COM_CLOSE.Location = New System.Drawing.Point(320, 11)
        Me.Bt_COM_CLOSE.Name = "Bt_COM_CLOSE"
        Me.Bt_COM_CLOSE.Size = New System.Drawing.Size(75, 26)
        Me.Bt_COM_CLOSE.Text = "CLOSE"
        '
        'LB_CONNECTION
        '
        Me.LB_CONNECTION.Location = New System.Drawing.Point(410, 16)
        Me.LB_CONNECTION.Name = "LB_CONNECTION"
        Me.LB_CONNECTION.Size = New System.Drawing.Size(120, 20)
        Me.LB_CONNECTION.Text = "-"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(540, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 20)
        Me.Label17.Text = "-"
        '
        'RadioButton_PLAY
        '
        Me.RadioButton_PLAY.Enabled = False
        Me.RadioButton_PLAY.Location = New System.Drawing.Point(12, 46)
        Me.RadioButton_PLAY.Name = "RadioButton_PLAY"
        Me.RadioButton_PLAY.Size = New System.Drawing.Size(70, 24)
        Me.RadioButton_PLAY.Text = "PLAY"
        '
        'RadioButton_STOP
        '
        Me.RadioButton_STOP.Checked = True
        Me.RadioButton_STOP.Enabled = False
        Me.RadioButton_STOP.Location = New System.Drawing.Point(90, 46)
        Me.RadioButton_STOP.Name = "RadioButton_STOP"
        Me.RadioButton_STOP.Size = New System.Drawing.Size(70, 24)
        Me.RadioButton_STOP.Text = "STOP"
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(170, 50)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        '
        'CheckBox_OBJECT
        '
        Me.CheckBox_OBJECT.Checked = True
        Me.CheckBox_OBJECT.Location = New System.Drawing.Point(12, 80)
        Me.CheckBox_OBJECT.Name = "CheckBox_OBJECT"
        Me.CheckBox_OBJECT.Size = New System.Drawing.Size(90, 24)
        Me.CheckBox_OBJECT.Text = "OBJECT"
        '
        'LB_OBJECT
        '
        Me.LB_OBJECT.Location = New System.Drawing.Point(105, 84)
        Me.LB_OBJECT.Name = "LB_OBJECT"
        Me.LB_OBJECT.Size = New System.Drawing.Size(70, 20)
        Me.LB_OBJECT.Text = "0.0"
        '
        'CheckBox_Sensor
        '
        Me.CheckBox_Sensor.Checked = True
        Me.CheckBox_Sensor.Location = New System.Drawing.Point(190, 80)
        Me.CheckBox_Sensor.Name = "CheckBox_Sensor"
        Me.CheckBox_Sensor.Size = New System.Drawing.Size(90, 24)
        Me.CheckBox_Sensor.Text = "SENSOR"
        '
        'LB_SENSOR
        '
        Me.LB_SENSOR.Location = New System.Drawing.Point(283, 84)
        Me.LB_SENSOR.Name = "LB_SENSOR"
        Me.LB_SENSOR.Size = New System.Drawing.Size(70, 20)
        Me.LB_SENSOR.Text = "0.0"
        '
        'CheckBox_SensorList
        '
        Me.CheckBox_SensorList.Location = New System.Drawing.Point(380, 46)
        Me.CheckBox_SensorList.Name = "CheckBox_SensorList"
        Me.CheckBox_SensorList.Size = New System.Drawing.Size(110, 24)
        Me.CheckBox_SensorList.Text = "Sensor list"
        '
        'CheckBox_EXPANSION
        '
        Me.CheckBox_EXPANSION.Location = New System.Drawing.Point(500, 46)
        Me.CheckBox_EXPANSION.Name = "CheckBox_EXPANSION"
        Me.CheckBox_EXPANSION.Size = New System.Drawing.Size(120, 24)
        Me.CheckBox_EXPANSION.Text = "ROM update"
        '
        'CheckBox_FILE_SAVE
        '
        Me.CheckBox_FILE_SAVE.Location = New System.Drawing.Point(380, 80)
        Me.CheckBox_FILE_SAVE.Name = "CheckBox_FILE_SAVE"
        Me.CheckBox_FILE_SAVE.Size = New System.Drawing.Size(120, 24)
        Me.CheckBox_FILE_SAVE.Text = "Save to file"
        '
        'Chart1
        '
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Series1.BorderWidth = 2
        Series1.ChartType = DataVisualization.Charting.SeriesChartType.Line
        Series1.Name = "OBJECT"
        Series2.BorderWidth = 2
        Series2.ChartType = DataVisualization.Charting.SeriesChartType.Line
        Series2.Name = "SENSOR"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Location = New System.Drawing.Point(12, 115)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(720, 340)
        '
        'MainForm
        '
        Me.ClientSize = New System.Drawing.Size(744, 467)
        Me.Controls.Add(Me.ComboBox_COMLIST)
        Me.Controls.Add(Me.Bt_Find_COM)
        Me.Controls.Add(Me.Bt_COM_OPEN)
        Me.Controls.Add(Me.Bt_COM_CLOSE)
        Me.Controls.Add(Me.LB_CONNECTION)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.RadioButton_PLAY)
        Me.Controls.Add(Me.RadioButton_STOP)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.CheckBox_OBJECT)
        Me.Controls.Add(Me.LB_OBJECT)
        Me.Controls.Add(Me.CheckBox_Sensor)
        Me.Controls.Add(Me.LB_SENSOR)
        Me.Controls.Add(Me.CheckBox_SensorList)
        Me.Controls.Add(Me.CheckBox_EXPANSION)
        Me.Controls.Add(Me.CheckBox_FILE_SAVE)
        Me.Controls.Add(Me.Chart1)
        Me.Name = "MainForm"
        Me.Text = "Security"
        Me.ResumeLayout(False)

        AddHandler Me.Load, AddressOf Me.MainForm_Load
        AddHandler Me.FormClosing, AddressOf Me.MainForm_FormClosing
        AddHandler Me.Bt_Find_COM.Click, AddressOf Me.OnRefreshClick
        AddHandler Me.Bt_COM_OPEN.Click, AddressOf Me.Bt_COM_OPEN_Click
        AddHandler Me.Bt_COM_CLOSE.Click, AddressOf Me.Bt_COM_CLOSE_Click
        AddHandler Me.CheckBox_FILE_SAVE.CheckedChanged, AddressOf Me.CheckBox_FILE_SAVE_CheckedChanged
        AddHandler Me.CheckBox_SensorList.CheckedChanged, AddressOf Me.CheckBox_SensorList_CheckedChanged
        AddHandler Me.CheckBox_EXPANSION.CheckedChanged, AddressOf Me.CheckBox_EXPANSION_CheckedChanged
        AddHandler Me.CheckBox_OBJECT.CheckedChanged, AddressOf Me.CheckBox_OBJECT_CheckedChanged
        AddHandler Me.CheckBox_Sensor.CheckedChanged, AddressOf Me.CheckBox_Sensor_CheckedChanged
    End Sub
End Class
