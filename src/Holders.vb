''' <summary>
''' The steps that ChartSeriesBuilder and MainForm take on the chart, the port, the controls and the
''' side windows, each under the name its callers use.
''' </summary>
Friend Module Holders
    ' The chart (ChartSeriesBuilder, and the series boxes on MainForm)
    Friend ReadOnly Holder113 As Func(Of MainForm, DataVisualization.Charting.Chart) = Function(form) form.Chart1
    Friend ReadOnly AxisItems As Func(Of DataVisualization.Charting.Chart, DataVisualization.Charting.ChartAreaCollection) = Function(chart) chart.ChartAreas
    Friend ReadOnly InstanceHolder109 As Func(Of DataVisualization.Charting.ChartAreaCollection, Integer, DataVisualization.Charting.ChartArea) = Function(areas, i) areas(i)
    Friend ReadOnly Holder138 As Func(Of DataVisualization.Charting.ChartArea, DataVisualization.Charting.Axis) = Function(area) area.AxisX
    Friend ReadOnly LabelText As Func(Of DataVisualization.Charting.ChartArea, DataVisualization.Charting.Axis) = Function(area) area.AxisY
    Friend ReadOnly SeriesStyle As Action(Of DataVisualization.Charting.Axis, Boolean) = Sub(axis, visible) axis.IsMarginVisible = visible
    Friend ReadOnly Holder022 As Func(Of DataVisualization.Charting.Axis, DataVisualization.Charting.Grid) = Function(axis) axis.MajorGrid
    Friend ReadOnly StaticHolder129 As Action(Of DataVisualization.Charting.Grid, Boolean) = Sub(grid, enabled) grid.Enabled = enabled
    Friend ReadOnly InstanceHolder068 As Action(Of DataVisualization.Charting.Grid, DataVisualization.Charting.DateTimeIntervalType) = Sub(grid, type) grid.IntervalType = type
    Friend ReadOnly Holder067 As Func(Of DataVisualization.Charting.Chart, DataVisualization.Charting.SeriesCollection) = Function(chart) chart.Series
    Friend ReadOnly StaticHolder132 As Func(Of DataVisualization.Charting.SeriesCollection, Integer, DataVisualization.Charting.Series) = Function(series, i) series(i)
    Friend ReadOnly PointAdder As Action(Of DataVisualization.Charting.Series, DataVisualization.Charting.ChartValueType) = Sub(series, type) series.XValueType = type
    Friend ReadOnly AxisScale As Action(Of DataVisualization.Charting.Axis, DataVisualization.Charting.IntervalAutoMode) = Sub(axis, mode) axis.IntervalAutoMode = mode
    Friend ReadOnly IntervalSettings As Action(Of DataVisualization.Charting.Axis, DataVisualization.Charting.DateTimeIntervalType) = Sub(axis, type) axis.IntervalType = type
    Friend ReadOnly StaticHolder120 As Func(Of DataVisualization.Charting.Axis, DataVisualization.Charting.LabelStyle) = Function(axis) axis.LabelStyle
    Friend ReadOnly LabelStyle As Action(Of DataVisualization.Charting.LabelStyle, String) = Sub(style, format) style.Format = format
    Friend ReadOnly InstanceHolder142 As Action(Of DataVisualization.Charting.Axis, Double) = Sub(axis, interval) axis.Interval = interval
    Friend ReadOnly MarkerSettings As Action(Of DataVisualization.Charting.Series, String) = Sub(series, tip) series.ToolTip = tip
    Friend ReadOnly SeriesList As Func(Of DataVisualization.Charting.Series, DataVisualization.Charting.DataPointCollection) = Function(series) series.Points
    Friend ReadOnly Collection As Action(Of DataVisualization.Charting.DataPointCollection) = Sub(points) points.Clear()
    Friend ReadOnly StaticHolder061 As Action(Of DataVisualization.Charting.Axis, Double) = Sub(axis, value) axis.Maximum = value
    Friend ReadOnly Holder005 As Action(Of DataVisualization.Charting.Axis, Double) = Sub(axis, value) axis.Minimum = value
    Friend ReadOnly Holder038 As Action(Of DataVisualization.Charting.DataPointCollection, Double, Double) = Sub(points, x, y) points.AddXY(x, y)
    Friend ReadOnly InstanceHolder009 As Action(Of DataVisualization.Charting.Chart) = Sub(chart) chart.ResetAutoValues()
    Friend ReadOnly Holder006 As Action(Of DataVisualization.Charting.ChartArea) = Sub(area) area.RecalculateAxesScale()
    Friend ReadOnly InstanceHolder070 As Func(Of DataVisualization.Charting.DataPointCollection, Integer) = Function(points) points.Count
    Friend ReadOnly ValuesList As Func(Of DataVisualization.Charting.DataPointCollection, Integer, DataVisualization.Charting.DataPoint) = Function(points, i) points(i)
    Friend ReadOnly DoubleConverter As Func(Of DataVisualization.Charting.DataPoint, Double) = Function(point) point.XValue
    Friend ReadOnly Holder050 As Action(Of DataVisualization.Charting.DataPointCollection, Integer) = Sub(points, i) points.RemoveAt(i)
    Friend ReadOnly Holder147 As Action(Of DataVisualization.Charting.Chart) = Sub(chart) chart.Invalidate()
    Friend ReadOnly Holder140 As Action(Of DataVisualization.Charting.Series, Integer) = Sub(series, width) series.BorderWidth = width

    ' The sample lists (ChartSeriesBuilder)
    Friend ReadOnly StaticHolder102 As Func(Of List(Of Single), Integer) = Function(list) list.Count
    Friend ReadOnly StaticHolder100 As Action(Of List(Of Single)) = Sub(list) list.Clear()
    Friend ReadOnly Holder109 As Action(Of List(Of Single), Single) = Sub(list, value) list.Add(value)
    Friend ReadOnly ListRemover As Action(Of List(Of Single), Integer) = Sub(list, i) list.RemoveAt(i)
    Friend ReadOnly InstanceHolder058 As Func(Of List(Of Single), Integer, Single) = Function(list, i) list(i)

    ' The port (MainForm)
    Friend ReadOnly InstanceHolder019 As Func(Of MainForm, IO.Ports.SerialPort) = Function(form) form.SerialPort1
    Friend ReadOnly ValidityChecker As Func(Of IO.Ports.SerialPort, Boolean) = Function(port) port.IsOpen
    Friend ReadOnly InstanceHolder143 As Action(Of IO.Ports.SerialPort) = Sub(port) port.Close()
    Friend ReadOnly InstanceHolder125 As Action(Of IO.Ports.SerialPort, String) = Sub(port, name) port.PortName = name
    Friend ReadOnly InstanceHolder008 As Action(Of IO.Ports.SerialPort) = Sub(port) port.Open()
    Friend ReadOnly InstanceHolder122 As Action(Of IO.Ports.SerialPort) = Sub(port) port.DiscardInBuffer()
    Friend ReadOnly StaticHolder109 As Action(Of IO.Ports.SerialPort) = Sub(port) port.DiscardOutBuffer()

    ' The controls (MainForm)
    Friend ReadOnly StaticHolder027 As Func(Of MainForm, ComboBox) = Function(form) form.ComboBox_COMLIST
    Friend ReadOnly InstanceHolder050 As Func(Of ComboBox, ComboBox.ObjectCollection) = Function(combo) combo.Items
    Friend ReadOnly Holder062 As Func(Of ComboBox.ObjectCollection, Integer) = Function(items) items.Count
    Friend ReadOnly StaticHolder089 As Func(Of ComboBox, Object) = Function(combo) combo.SelectedItem
    Friend ReadOnly ValueFormatter As Func(Of Object, String) = Function(value) CStr(value)
    Friend ReadOnly Holder001 As Action(Of Control, Boolean) = Sub(control, enabled) control.Enabled = enabled
    Friend ReadOnly StaticHolder030 As Func(Of MainForm, Button) = Function(form) form.Bt_COM_OPEN
    Friend ReadOnly Holder021 As Func(Of MainForm, Button) = Function(form) form.Bt_COM_CLOSE
    Friend ReadOnly OptionThree As Func(Of MainForm, Button) = Function(form) form.Bt_Find_COM
    Friend ReadOnly Holder020 As Func(Of MainForm, Label) = Function(form) form.LB_CONNECTION
    Friend ReadOnly Holder139 As Action(Of Control, String) = Sub(control, text) control.Text = text
    Friend ReadOnly StaticHolder053 As Action(Of Control, String) = Sub(control, text) control.Text = text
    Friend ReadOnly StringFormatter As Func(Of My.MySettings, String, Object) = Function(settings, name) settings(name)
    Friend ReadOnly ListOwner As Func(Of MainForm, Label) = Function(form) form.Label17
    Friend ReadOnly OptionFour As Func(Of MainForm, RadioButton) = Function(form) form.RadioButton_PLAY
    Friend ReadOnly StaticHolder018 As Func(Of MainForm, RadioButton) = Function(form) form.RadioButton_STOP
    Friend ReadOnly Holder141 As Action(Of RadioButton, Boolean) = Sub(radio, checked) radio.Checked = checked
    Friend ReadOnly Holder081 As Func(Of EmissivityForm, Button) = Function(form) form.BT_READ_EMISSIVITY
    Friend ReadOnly OptionSeven As Func(Of EmissivityForm, Button) = Function(form) form.BT_SET_EMISSIVITY
    Friend ReadOnly OptionEight As Func(Of EmissivityForm, Button) = Function(form) form.BT_CHANGE_ID
    Friend ReadOnly StaticHolder083 As Func(Of MainForm, CheckBox) = Function(form) form.CheckBox_FILE_SAVE
    Friend ReadOnly Holder012 As Func(Of CheckBox, CheckState) = Function(box) box.CheckState
    Friend ReadOnly InstanceHolder083 As Func(Of CheckBox, Boolean) = Function(box) box.Checked
    Friend ReadOnly StaticHolder128 As Func(Of MainForm, CheckBox) = Function(form) form.CheckBox_SensorList
    Friend ReadOnly StaticHolder006 As Func(Of MainForm, CheckBox) = Function(form) form.CheckBox_EXPANSION
    Friend ReadOnly StaticHolder145 As Func(Of MainForm, CheckBox) = Function(form) form.CheckBox_OBJECT
    Friend ReadOnly InstanceHolder063 As Func(Of MainForm, CheckBox) = Function(form) form.CheckBox_Sensor

    ' The side windows (MainForm)
    Friend ReadOnly FormCloser As Action(Of Form) = Sub(form) form.Show()
    Friend ReadOnly FormOpener As Action(Of Form) = Sub(form) form.Hide()
    Friend ReadOnly InstanceHolder144 As Action(Of Form, Point) = Sub(form, location) form.Location = location
End Module

Friend Module InstanceHolder137
    Function [Call]() As Date
        Return Date.Now
    End Function

    Function Run() As Date
        Return Date.Now
    End Function
End Module

Friend Module InstanceHolder088
    Function [Call](value As Date) As Double
        Return value.ToOADate()
    End Function
End Module

Friend Module Holder039
    Function [Call](value As Date, seconds As Double) As Date
        Return value.AddSeconds(seconds)
    End Function
End Module

Friend Module InstanceHolder060
    Function [Call](list As List(Of Single)) As Single
        Return list.Max()
    End Function
End Module

Friend Module InstanceHolder146
    Function Run(text As String) As DialogResult
        Return MessageBox.Show(text)
    End Function
End Module

Friend Module EnvironmentInfo
    Function Run() As My.MySettings
        Return My.Settings
    End Function
End Module

Friend Module StringJoiner
    Function Join(value As Object) As String
        Return CStr(value)
    End Function
End Module

Friend Module LineFactory
    Function Create(count As Integer) As String()
        Return New String(count - 1) {}
    End Function
End Module

Friend Module InstanceHolder045
    Function Run(value As Object, style As String) As String
        Return Format(value, style)
    End Function
End Module

Friend Module DateFormatter
    Function Run(value As Date) As Integer
        Return value.Hour
    End Function
End Module

Friend Module StaticHolder118
    Function Run(value As Date) As Integer
        Return value.Minute
    End Function
End Module

Friend Module StaticHolder052
    Function Run(value As Date) As Integer
        Return value.Second
    End Function
End Module

Friend Module Holder053
    Function Run(parts As String()) As String
        Return String.Concat(parts)
    End Function
End Module

Friend Module Holder025
    Function Run(form As Form) As Point
        Return form.Location
    End Function
End Module

Friend Module PointXGetter
    Function Run(point As Point) As Integer
        Return point.X
    End Function
End Module

Friend Module InstanceHolder141
    Sub Run(ByRef point As Point, x As Integer)
        point.X = x
    End Sub
End Module

Friend Module PointYGetter
    Function Run(point As Point) As Integer
        Return point.Y
    End Function
End Module

Friend Module PointYSetter
    Sub Run(ByRef point As Point, y As Integer)
        point.Y = y
    End Sub
End Module

Friend Module CursorHelper
    Sub Reset(ByRef point As Point)
        point = New Point()
    End Sub

    Sub Apply(point As Point)
        Cursor.Position = point
    End Sub
End Module

Friend Module PlayIconSource
    Function GetImage() As Bitmap
        Return Resources2.usb_blue
    End Function
End Module

Friend Module StopIconSource
    Function GetImage() As Bitmap
        Return Resources2.usb_red
    End Function
End Module
