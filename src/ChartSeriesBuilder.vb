Imports System.Windows.Forms.DataVisualization.Charting ' for the charts
''' <summary>
''' Holds the samples for the two charted series and the current top of the value scale. All chart
''' access goes through My.Forms.MainForm, so the main form must exist before any method
''' here is called.
''' </summary>
Public NotInheritable Class ChartSeriesBuilder
    Private _temps As New List(Of Single), _rpms As New List(Of Single),
            _maximum As Single
    Public StartDate As DateTime

    ''' <summary>
    ''' Sets the chart's axis and series options. Every value comes from IntConstants and
    ''' ResourceStrings lookups.
    ''' </summary>
    Public Sub BuildChart()
        SeriesStyle.Invoke(Holder138.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(28))), IntConstants.GetInt32(32) <> 0)
        StaticHolder129.Invoke(Holder022.Invoke(Holder138.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(36)))), IntConstants.GetInt32(40) <> 0)
        PointAdder.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(44)), CType(IntConstants.GetInt32(48), ChartValueType))
        PointAdder.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(52)), CType(IntConstants.GetInt32(56), ChartValueType))
        InstanceHolder068.Invoke(Holder022.Invoke(Holder138.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(60)))), CType(IntConstants.GetInt32(64), DateTimeIntervalType))
        AxisScale.Invoke(Holder138.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(68))), CType(IntConstants.GetInt32(72), IntervalAutoMode))
        IntervalSettings.Invoke(Holder138.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(76))), CType(IntConstants.GetInt32(80), DateTimeIntervalType))
        LabelStyle.Invoke(StaticHolder120.Invoke(Holder138.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(84)))), ResourceStrings.GetString(143))
        InstanceHolder142.Invoke(Holder138.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(88))), IntConstants.GetDouble(92))
        MarkerSettings.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(100)), ResourceStrings.GetString(160))
        MarkerSettings.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(104)), ResourceStrings.GetString(160))
    End Sub

    Public Sub UpdateSeries()
        ' Only _temps is counted here. This relies on AddSample always adding to both lists, so
        ' the two lists stay the same length.
        If StaticHolder102.Invoke(_temps) <> 0 Then
            StaticHolder100.Invoke(_temps)
            StaticHolder100.Invoke(_rpms)
        End If
        ' StartDate must be set before the lines below, because the first points and the time-axis
        ' range are placed from it.
        StartDate = InstanceHolder137.Call()
        Collection.Invoke(SeriesList.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(108))))
        Collection.Invoke(SeriesList.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(112))))
        StaticHolder061.Invoke(LabelText.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(116))), IntConstants.GetDouble(120))
        Holder038.Invoke(SeriesList.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(128))), InstanceHolder088.Call(StartDate), IntConstants.GetDouble(132))
        Holder038.Invoke(SeriesList.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(140))), InstanceHolder088.Call(StartDate), IntConstants.GetDouble(144))
        Holder005.Invoke(Holder138.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(152))), InstanceHolder088.Call(StartDate))
        Dim timeAxis As Axis = Holder138.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(156)))
        ' The time axis ends a fixed span after StartDate.
        Dim endDate As DateTime = Holder039.Call(StartDate, IntConstants.GetDouble(160))
        StaticHolder061.Invoke(timeAxis, InstanceHolder088.Call(endDate))
    End Sub

    Public Sub AddSample(ByRef RPM As Single, ByRef Temp As Single)
        ' RPM and Temp are always appended together, which keeps the two lists in step.
        Holder109.Invoke(_rpms, RPM)
        Holder109.Invoke(_temps, Temp)

        ' When the two results are equal, the temperature branch runs. Either way the scale is the
        ' larger result plus a margin.
        If InstanceHolder060.Call(_rpms) > InstanceHolder060.Call(_temps) Then
            _maximum = InstanceHolder060.Call(_rpms) + IntConstants.GetSingle(168)
        Else
            _maximum = InstanceHolder060.Call(_temps) + IntConstants.GetSingle(172)
        End If

        StaticHolder061.Invoke(LabelText.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(176))), _maximum)

        InstanceHolder009.Invoke(Holder113.Invoke(My.Forms.MainForm))
        Holder006.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(180)))
        ' Old points are dropped only after the series holds more than the threshold, so a short
        ' recording is never trimmed.
        If InstanceHolder070.Invoke(SeriesList.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(184)))) > IntConstants.GetInt32(188) Then
            ' Each pass reads the point again and recomputes the bound from StartDate. The loop
            ' ends once the value it reads is no longer below that bound.
            Do While DoubleConverter.Invoke(ValuesList.Invoke(SeriesList.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(240))), IntConstants.GetInt32(244))) < InstanceHolder088.Call(Holder039.Call(StartDate, IntConstants.GetDouble(248)))
                Holder050.Invoke(SeriesList.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(192))), IntConstants.GetInt32(196))

                Holder050.Invoke(SeriesList.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(200))), IntConstants.GetInt32(204))

                Holder005.Invoke(Holder138.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(208))),
                    DoubleConverter.Invoke(ValuesList.Invoke(SeriesList.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(212))), IntConstants.GetInt32(216))))

                Dim timeAxis As Axis = Holder138.Invoke(InstanceHolder109.Invoke(AxisItems.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(220)))
                Dim endDate As DateTime = Holder039.Call(StartDate, IntConstants.GetDouble(224))
                StaticHolder061.Invoke(timeAxis, InstanceHolder088.Call(endDate))

                ' The lists are trimmed in the same pass as the chart series, so a given index
                ' still refers to the same sample in both lists.
                ListRemover.Invoke(_temps, IntConstants.GetInt32(232))
                ListRemover.Invoke(_rpms, IntConstants.GetInt32(236))
            Loop
        End If

        ' The newest sample is read back by an index derived from the list count, so both lists
        ' must still hold it after the trimming above.
        Holder038.Invoke(SeriesList.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(256))), InstanceHolder088.Call(StartDate), InstanceHolder058.Invoke(_temps, StaticHolder102.Invoke(_temps) - IntConstants.GetInt32(260)))
        Holder038.Invoke(SeriesList.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(My.Forms.MainForm)), IntConstants.GetInt32(264))), InstanceHolder088.Call(StartDate), InstanceHolder058.Invoke(_rpms, StaticHolder102.Invoke(_rpms) - IntConstants.GetInt32(268)))

        Holder147.Invoke(Holder113.Invoke(My.Forms.MainForm))
    End Sub
End Class
