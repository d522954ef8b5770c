' Keeps two parallel lists of Single samples and mirrors them onto two series of MainForm.Chart1,
' whose X axis holds date/time values. BuildChart only sets axis and series display properties.
' UpdateSeries empties the lists and points, sets StartDate to the current time and seeds each
' series with one point. AddSample appends to both lists, raises the Y maximum, trims early
' points, then plots the newest values. AddSample reads StartDate, which UpdateSeries sets.
Imports System.Windows.Forms.DataVisualization.Charting ' for the charts
''' <summary>
''' Holds the samples for the two charted series and the current top of the value scale. All chart
''' access goes through My.Forms.MainForm, so the main form must exist before any method
''' here is called.
''' </summary>
Public NotInheritable Class ChartSeriesBuilder
    ''' <summary>
    ''' The two lists are appended and trimmed in pairs. _maximum is overwritten on every AddSample
    ''' and then copied to the Y axis.
    ''' </summary>
    Private _sensorTemps As New List(Of Single), _objectTemps As New List(Of Single),
            _maximum As Single
    ''' <summary>
    ''' This is a public field, so code outside the class can also move the base used for every X
    ''' value and the axis window.
    ''' </summary>
    Public StartDate As DateTime

    ''' <summary>
    ''' Touches no sample data, so it can run before or after the other methods. Both series get the
    ''' same tooltip resource.
    ''' </summary>
    Public Sub BuildChart()
        ' The integer lookup becomes a Boolean, where any nonzero value means True.
        My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(28)).AxisX.IsMarginVisible = IntConstants.GetInt32(32) <> 0
        My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(36)).AxisX.MajorGrid.Enabled = IntConstants.GetInt32(40) <> 0
        My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(44)).XValueType = CType(IntConstants.GetInt32(48), ChartValueType)
        My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(52)).XValueType = CType(IntConstants.GetInt32(56), ChartValueType)
        My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(60)).AxisX.MajorGrid.IntervalType = CType(IntConstants.GetInt32(64), DateTimeIntervalType)
        My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(68)).AxisX.IntervalAutoMode = CType(IntConstants.GetInt32(72), IntervalAutoMode)
        My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(76)).AxisX.IntervalType = CType(IntConstants.GetInt32(80), DateTimeIntervalType)
        My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(84)).AxisX.LabelStyle.Format = ResourceStrings.GetString(143)
        My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(88)).AxisX.Interval = IntConstants.GetDouble(92)
        My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(100)).ToolTip = ResourceStrings.GetString(160)
        My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(104)).ToolTip = ResourceStrings.GetString(160)
    End Sub

    Public Sub UpdateSeries()
        ' Only _sensorTemps is counted here. This relies on AddSample always adding to both lists, so
        ' the two lists stay the same length.
        If _sensorTemps.Count <> 0 Then
            _sensorTemps.Clear()
            _objectTemps.Clear()
        End If
        ' StartDate is read once, so both seed points and the X minimum share the same value.
        StartDate = Date.Now
        My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(108)).Points.Clear()
        My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(112)).Points.Clear()
        My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(116)).AxisY.Maximum = IntConstants.GetDouble(120)
        ' ToOADate converts the DateTime into the Double that a date/time X axis stores.
        My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(128)).Points.AddXY(StartDate.ToOADate(), IntConstants.GetDouble(132))
        My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(140)).Points.AddXY(StartDate.ToOADate(), IntConstants.GetDouble(144))
        My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(152)).AxisX.Minimum = StartDate.ToOADate()
        Dim timeAxis As Axis = My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(156)).AxisX
        ' The X window ends a configured number of seconds after StartDate.
        Dim endDate As DateTime = StartDate.AddSeconds(IntConstants.GetDouble(160))
        timeAxis.Maximum = endDate.ToOADate()
    End Sub

    Public Sub AddSample(ByRef ObjectTemp As Single, ByRef SensorTemp As Single)
        ' ObjectTemp and SensorTemp are always appended together, which keeps the two lists in step.
        _objectTemps.Add(ObjectTemp)
        _sensorTemps.Add(SensorTemp)

        ' When the two results are equal, the sensor branch runs. Either way the scale is the
        ' larger result plus a margin.
        If _objectTemps.Max() > _sensorTemps.Max() Then
            _maximum = _objectTemps.Max() + IntConstants.GetSingle(168)
        Else
            _maximum = _sensorTemps.Max() + IntConstants.GetSingle(172)
        End If

        My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(176)).AxisY.Maximum = _maximum

        ' Makes the chart recompute its automatic axis values after the Y maximum changes.
        My.Forms.MainForm.Chart1.ResetAutoValues()
        My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(180)).RecalculateAxesScale()
        ' Trimming is considered only once the series holds more than a configured number of
        ' points.
        If My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(184)).Points.Count > IntConstants.GetInt32(188) Then
            ' On each pass, the first point of both series and of both lists is dropped while that
            ' point's X is earlier than StartDate plus a configured number of seconds.
            Do While My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(240)).Points(IntConstants.GetInt32(244)).XValue < StartDate.AddSeconds(IntConstants.GetDouble(248)).ToOADate()
                My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(192)).Points.RemoveAt(IntConstants.GetInt32(196))

                My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(200)).Points.RemoveAt(IntConstants.GetInt32(204))

                ' The X minimum follows the new first point, so the dropped span leaves the view.
                My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(208)).AxisX.Minimum =
                    My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(212)).Points(IntConstants.GetInt32(216)).XValue

                Dim timeAxis As Axis = My.Forms.MainForm.Chart1.ChartAreas(IntConstants.GetInt32(220)).AxisX
                Dim endDate As DateTime = StartDate.AddSeconds(IntConstants.GetDouble(224))
                timeAxis.Maximum = endDate.ToOADate()

                ' These list removals match the point removals, which keeps both lists the same
                ' length as UpdateSeries expects.
                _sensorTemps.RemoveAt(IntConstants.GetInt32(232))
                _objectTemps.RemoveAt(IntConstants.GetInt32(236))
            Loop
        End If

        ' The latest list entry is plotted at StartDate's X value, not at the current time.
        My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(256)).Points.AddXY(StartDate.ToOADate(), _sensorTemps(_sensorTemps.Count - IntConstants.GetInt32(260)))
        My.Forms.MainForm.Chart1.Series(IntConstants.GetInt32(264)).Points.AddXY(StartDate.ToOADate(), _objectTemps(_objectTemps.Count - IntConstants.GetInt32(268)))

        ' Queues a repaint so the new points appear.
        My.Forms.MainForm.Chart1.Invalidate()
    End Sub
End Class
