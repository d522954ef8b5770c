<Order(2)>
Public Class PortTests
    Private Sensor As Process

    <TearDown>
    Public Sub StopTheSensor()
        If Sensor IsNot Nothing Then StopSensor(Sensor)
        Sensor = Nothing
    End Sub

    <Test>
    Public Sub RefreshListsTheSensorPort()
        Sensor = StartSensor("25.5 -3.2")
        Dim form As MainForm = My.Forms.MainForm
        form.ComboBox_COMLIST.Items.Clear()
        Messages.Clear()
        form.Bt_Find_COM.PerformClick()
        Assert.That(form.ComboBox_COMLIST.Items, Has.Member(Port))
        Assert.That(Messages, [Is].EqualTo({"COM port list updated."}))
    End Sub

    <Test>
    Public Sub OpenAndCloseSetTheButtonsAndLabels()
        Sensor = StartSensor("25.5 -3.2")
        Dim form As MainForm = OpenMainForm()
        Dim rom As EmissivityForm = My.Forms.EmissivityForm
        form.Bt_COM_OPEN.PerformClick()
        Assert.That(form.SerialPort1.IsOpen AndAlso form.SerialPort1.PortName = Port, [Is].True)
        Assert.That({form.Bt_COM_OPEN.Enabled, form.Bt_Find_COM.Enabled}, Has.All.False)
        Assert.That({form.Bt_COM_CLOSE.Enabled, form.RadioButton_PLAY.Enabled, form.RadioButton_STOP.Enabled,
                     rom.BT_READ_EMISSIVITY.Enabled, rom.BT_SET_EMISSIVITY.Enabled, rom.BT_CHANGE_ID.Enabled}, Has.All.True)
        Assert.That({form.LB_CONNECTION.Text, form.Label17.Text}, [Is].EqualTo({"Connected", "OPEN"}))

        form.RadioButton_PLAY.PerformClick()
        form.Bt_COM_CLOSE.PerformClick()
        Assert.That(form.SerialPort1.IsOpen, [Is].False)
        Assert.That(form.RadioButton_STOP.Checked, [Is].True)
        Assert.That({form.Bt_COM_OPEN.Enabled, form.Bt_Find_COM.Enabled}, Has.All.True)
        Assert.That({form.Bt_COM_CLOSE.Enabled, form.RadioButton_PLAY.Enabled, form.RadioButton_STOP.Enabled,
                     rom.BT_READ_EMISSIVITY.Enabled, rom.BT_SET_EMISSIVITY.Enabled, rom.BT_CHANGE_ID.Enabled}, Has.All.False)
        Assert.That({form.LB_CONNECTION.Text, form.Label17.Text}, [Is].EqualTo({"Disconnected", "CLOSE"}))

        ' What the exit does: the next start reads the settings saved there.
        My.Settings.Save()
        My.Settings.Reload()
        form.Bt_COM_OPEN.PerformClick()
        Assert.That(form.LB_CONNECTION.Text, [Is].EqualTo("Connected"))
        form.Bt_COM_CLOSE.PerformClick()
        Assert.That(form.LB_CONNECTION.Text, [Is].EqualTo("Disconnected"))
    End Sub

    <Test>
    Public Sub PlayShowsTheTemperaturesAndStopEndsThePoll()
        Sensor = StartSensor("25.5 -3.2")
        Dim form As MainForm = OpenMainForm()
        form.Bt_COM_OPEN.PerformClick()
        ' Holding these collections lets the count taken after STOP be compared with the same
        ' series later.
        Dim objectPoints As DataVisualization.Charting.DataPointCollection = form.Chart1.Series(0).Points
        Dim sensorPoints As DataVisualization.Charting.DataPointCollection = form.Chart1.Series(1).Points
        form.RadioButton_PLAY.PerformClick()
        Assert.That(WaitFor(Function() form.LB_OBJECT.Text = "25.5" AndAlso form.LB_SENSOR.Text = "-3.2"), [Is].True)
        Assert.That(objectPoints.Last().YValues(0), [Is].EqualTo(25.5).Within(0.001))
        Assert.That(sensorPoints.Last().YValues(0), [Is].EqualTo(-3.2).Within(0.001))

        form.RadioButton_STOP.PerformClick()
        Dim count As Integer = objectPoints.Count
        ' The pause pumps messages for 2.5 seconds, so any poll still running would add points
        ' before the count is checked.
        Pause(2.5)
        Assert.That(objectPoints.Count, [Is].EqualTo(count))
    End Sub

    <Test>
    Public Sub ThePollChartKeepsTheLastSixtySeconds()
        Dim chart As DataVisualization.Charting.Chart = OpenMainForm().Chart1
        Dim builder As New ChartSeriesBuilder()
        builder.UpdateSeries()
        Dim start As Date = builder.StartDate
        ' Second s stamps the sample at start + s with object 200 − s and sensor −s, so the newest
        ' point lies at start + 90 s.
        For second As Integer = 1 To 90
            Dim objectValue As Single = 200 - second, sensorValue As Single = -second
            builder.StartDate = start.AddSeconds(second)
            builder.AddSample(objectValue, sensorValue)
        Next
        Dim points As DataVisualization.Charting.DataPointCollection = chart.Series(0).Points
        ' Keeping sixty seconds back from start + 90 s leaves second 30 as the first point.
        Assert.That(points.First().XValue, [Is].EqualTo(start.AddSeconds(30).ToOADate()).Within(0.000001))
        Assert.That(chart.Series(1).Points.Count, [Is].EqualTo(points.Count))
        Assert.That(chart.ChartAreas(0).AxisX.Minimum, [Is].EqualTo(points.First().XValue))
        Assert.That(chart.ChartAreas(0).AxisX.Maximum, [Is].EqualTo(start.AddSeconds(90).ToOADate()))
        ' Object values fall with time, so the highest kept value is 170 at second 30, and the
        ' axis is expected to reach 10 above it, 180.
        Assert.That(chart.ChartAreas(0).AxisY.Maximum, [Is].EqualTo(200 - 30 + 10))
    End Sub

    <Test>
    Public Sub TheFileBoxLogsOneLinePerGoodReply()
        Sensor = StartSensor("25.5 -3.2")
        Dim form As MainForm = OpenMainForm()
        Dim folder As String = IO.Path.Combine(Application.StartupPath, "DataLog")
        ' Files already present are excluded, so log finds only the file this run creates;
        ' SingleOrDefault throws if two new files appear.
        Dim before As String() = IO.Directory.GetFiles(folder)
        form.Bt_COM_OPEN.PerformClick()
        form.CheckBox_FILE_SAVE.Checked = True
        form.RadioButton_PLAY.PerformClick()
        Dim log As Func(Of String) = Function() IO.Directory.GetFiles(folder).Except(before).SingleOrDefault()
        Assert.That(WaitFor(Function() log() IsNot Nothing AndAlso IO.File.ReadAllLines(log()).Length >= 3, 8), [Is].True)
        form.RadioButton_STOP.PerformClick()
        form.CheckBox_FILE_SAVE.Checked = False

        Assert.That(IO.Path.GetFileName(log()), Does.Match("^\d{8}_\d{6}\.csv$"))
        Dim lines As String() = IO.File.ReadAllLines(log())
        For i As Integer = 0 To lines.Length - 1
            ' Lines count up from 000000, and each holds a timestamp, then the sensor value −3.2
            ' before the object value 25.5. The doubled braces leave \d{4} in the pattern after
            ' interpolation.
            Assert.That(lines(i), Does.Match($"^{i:000000},\d{{4}}-\d\d-\d\d \d\d:\d\d:\d\d,-3\.2,25\.5$"))
        Next
    End Sub

    <Test>
    Public Sub OpenWithoutAPortAndABadCrcAreReported()
        Dim form As MainForm = My.Forms.MainForm
        ' With the list empty, the open click has no port and must only report it.
        form.ComboBox_COMLIST.Items.Clear()
        Messages.Clear()
        form.Bt_COM_OPEN.PerformClick()
        Assert.That(Messages, [Is].EqualTo({"Select a COM port."}))

        Sensor = StartSensor("40.0 10.0 badcrc")
        OpenMainForm()
        ' These are captured before PLAY, because a reply that fails its CRC must not change the
        ' labels.
        Dim readings As String() = {form.LB_OBJECT.Text, form.LB_SENSOR.Text}
        form.Bt_COM_OPEN.PerformClick()
        ' Clearing after the open click means only messages raised while polling are checked.
        Messages.Clear()
        form.RadioButton_PLAY.PerformClick()
        Assert.That(WaitFor(Function() Messages.Contains("CRC Error")), [Is].True)
        form.RadioButton_STOP.PerformClick()
        Assert.That({form.LB_OBJECT.Text, form.LB_SENSOR.Text}, [Is].EqualTo(readings))
    End Sub
End Class
