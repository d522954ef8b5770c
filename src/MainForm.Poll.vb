' Polls a temperature device over a serial port. Each call to ReadFrame reads the pending reply,
' checks its CRC, decodes object and sensor temperatures, shows them, may append a log line, feeds
' the chart, and then sends the next request. Because the request goes out at the end of a call,
' each reply is read on the following tick. MainForm_Load lists the ports, builds the chart and
' creates PollTimer. The PLAY radio button starts or stops that timer and sets ReplyLength, and
' closing the form stops it.
Imports System.IO
Imports System.IO.Ports

Partial Public NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' When called off the UI thread, it re-invokes itself through Invoke, so port, label, chart
    ''' and file work all run on the UI thread. The flag argument is passed along but never read.
    ''' </summary>
    Private Sub ReadFrame(ByVal flag As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New ReadFrameHandler(AddressOf Me.ReadFrame), flag)
        Else
            ' This timestamp is taken before the port is checked and is later written into the log
            ' line.
            Me.ChartBuilder.StartDate = DateTime.Now
            If Me.SerialPort1.IsOpen Then
                ' BytesToRead is narrowed to UShort, so ReplyLength has to be compared in that
                ' same type.
                Me.FrameLength = CUShort(Me.SerialPort1.BytesToRead)
                ' Only a reply whose byte count matches ReplyLength is parsed. Anything else is
                ' discarded so that leftover bytes do not merge with the next reply.
                If Me.FrameLength = Me.ReplyLength Then
                    Me.FrameBuffer = New Byte(Me.FrameLength - IntConstants.GetInt32(280)) {}
                    Me.SerialPort1.Read(Me.FrameBuffer, IntConstants.GetInt32(288), Me.FrameLength)
                    ' The CRC is computed over a leading part of the frame. The received CRC is
                    ' built from two bytes near the end of the frame: the first is shifted up and
                    ' the second is ORed in.
                    Me.Config.CalculatedCrc = Me.Config.ComputeCrc(Me.FrameBuffer, CUShort(Me.FrameLength - IntConstants.GetInt32(292)))
                    Me.Config.ReceivedCrc = Me.FrameBuffer(Me.FrameLength - IntConstants.GetInt32(296))
                    Me.Config.ReceivedCrc <<= IntConstants.GetInt32(300)
                    Me.Config.ReceivedCrc = Me.Config.ReceivedCrc Or Me.FrameBuffer(Me.FrameLength - IntConstants.GetInt32(304))
                    ' On a mismatch, only a message is shown. The labels and the log stay
                    ' unchanged, and the chart below receives the previous values again.
                    If Me.Config.CalculatedCrc = Me.Config.ReceivedCrc Then
                        ' Each reading is built from a high and a low byte at fixed offsets. The
                        ' high byte is shifted, ORed with the low byte, then divided by a scale
                        ' constant.
                        Me.HighByte = Me.FrameBuffer(IntConstants.GetInt32(308))
                        Me.LowByte = Me.FrameBuffer(IntConstants.GetInt32(312))
                        Me.HighByte <<= IntConstants.GetInt32(316)
                        Me.ObjectTemperature = CSng((Me.HighByte Or Me.LowByte) / IntConstants.GetDouble(320))
                        Me.HighByte = Me.FrameBuffer(IntConstants.GetInt32(328))
                        Me.LowByte = Me.FrameBuffer(IntConstants.GetInt32(332))
                        Me.HighByte <<= IntConstants.GetInt32(336)
                        Me.SensorTemperature = CSng((Me.HighByte Or Me.LowByte) / IntConstants.GetDouble(340))
                        Me.LB_OBJECT.Text = Format(Me.ObjectTemperature, ResourceStrings.GetString(189))
                        Me.LB_SENSOR.Text = Format(Me.SensorTemperature, ResourceStrings.GetString(189))
                        If Me.SaveToFile Then
                            ' A log line holds the running line number, the timestamp, then the
                            ' sensor temperature and then the object temperature, with separators
                            ' between them.
                            Me.LogLine = Format(Me.LineNumber, ResourceStrings.GetString(202)) & Format(Me.ChartBuilder.StartDate, ResourceStrings.GetString(219))
                            Me.LogLine &= ResourceStrings.GetString(276) & Format(Me.SensorTemperature, ResourceStrings.GetString(189)) & ResourceStrings.GetString(287) & Format(Me.ObjectTemperature, ResourceStrings.GetString(189)) & ResourceStrings.GetString(300)
                            ' LineNumber is reset once it reaches its limit, so numbering restarts
                            ' within the same file.
                            Me.LineNumber += IntConstants.GetInt32(376)
                            If Me.LineNumber >= IntConstants.GetInt32(380) Then
                                Me.LineNumber = IntConstants.GetInt32(384)
                            End If
                            Try
                                ' If the append fails, the exception is swallowed, so that reading
                                ' is shown but not logged.
                                File.AppendAllText(Me.LogFile, Me.LogLine)
                            Catch ex As Exception
                            End Try
                        End If
                    Else
                        MessageBox.Show(ResourceStrings.GetString(305))
                    End If
                Else
                    ' A wrong-sized buffer is dropped whole, so no partial reply can carry over.
                    Me.SerialPort1.DiscardInBuffer()
                End If
            End If
            Try
                ' The chart gets a sample on every call, even with the port closed or the frame
                ' rejected, using the last decoded values.
                Me.ChartBuilder.AddSample(Me.ObjectTemperature, Me.SensorTemperature)
            Catch ex2 As Exception
            End Try
            If Me.SerialPort1.IsOpen Then
                ' A zero ProtocolType sends the primary request. Any other value is first reset
                ' and then sends the secondary request.
                If Me.ProtocolType = 0 Then
                    Me.Config.SendRequest(Me.DeviceId, Me.Config.PrimaryFunction, CUShort(IntConstants.GetInt32(388)), CUShort(IntConstants.GetInt32(392)))
                Else
                    Me.ProtocolType = CByte(IntConstants.GetInt32(396))
                    Me.Config.SendRequest(Me.DeviceId, Me.Config.SecondaryFunction, CUShort(IntConstants.GetInt32(400)), CUShort(IntConstants.GetInt32(404)))
                End If
            End If
        End If
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs)
        MainForm.ActiveForm = Me
        Try
            Me.ChartBuilder.BuildChart()
            Me.ChartBuilder.UpdateSeries()
            Me.LogFolder = Application.StartupPath & ResourceStrings.GetString(324)
            If Not Directory.Exists(Me.LogFolder) Then
                Directory.CreateDirectory(Me.LogFolder)
            End If
        Catch ex As Exception
        End Try
        Try
            For Each port As String In SerialPort.GetPortNames()
                Me.ComboBox_COMLIST.Items.Add(port)
            Next
            Me.ComboBox_COMLIST.SelectedIndex = IntConstants.GetInt32(416)
        Catch ex2 As Exception
            MessageBox.Show(ResourceStrings.GetString(343))
        End Try
        ' The timer is created and then reprogrammed right away. The direct ReadFrame call after
        ' that sends the first request, whose reply the next tick reads.
        Me.PollTimer = New Threading.Timer(Me.PollCallback, IntConstants.GetInt32(420) <> 0, IntConstants.GetInt32(424), Me.SampleInterval)
        Me.PollTimer.Change(IntConstants.GetInt32(428), IntConstants.GetInt32(432))
        Me.ReadFrame(IntConstants.GetInt32(436) <> 0)
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        Try
            ' The timer is only stopped and disposed when PlayState matches this value.
            If Me.PlayState = IntConstants.GetInt32(440) Then
                Me.PollTimer.Change(IntConstants.GetInt32(444), IntConstants.GetInt32(448))
                Me.PollTimer.Dispose()
            End If
        Catch ex As Exception
        End Try
        Try
            My.Forms.EmissivityForm.Close()
            My.Forms.ProductListForm.Close()
        Catch ex2 As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The port is closed before the list is rebuilt, because the selected port name may no longer
    ''' exist.
    ''' </summary>
    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As EventArgs)
        If Me.SerialPort1.IsOpen Then
            Me.SerialPort1.Close()
            Me.LB_CONNECTION.Text = CStr(My.Settings.Item(ResourceStrings.GetString(128)))
        End If
        Me.ComboBox_COMLIST.Items.Clear()
        For Each port As String In SerialPort.GetPortNames()
            Me.ComboBox_COMLIST.Items.Add(port)
        Next
        If Me.ComboBox_COMLIST.Items.Count > IntConstants.GetInt32(460) Then
            Me.ComboBox_COMLIST.SelectedIndex = IntConstants.GetInt32(464)
            MessageBox.Show(ResourceStrings.GetString(438), ResourceStrings.GetString(497))
        ElseIf Me.ComboBox_COMLIST.Items.Count = 0 Then
            MessageBox.Show(ResourceStrings.GetString(520))
        End If
    End Sub

    ''' <summary>
    ''' PLAY starts the poll: every tick reads the last reply and sends the next request. STOP ends it
    ''' and drops a reply still waiting, so that a ROM command's reply is read alone.
    ''' </summary>
    Private Sub RadioButton_PLAY_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton_PLAY.CheckedChanged
        If Me.RadioButton_PLAY.Checked Then
            Me.PlayState = 1
            Me.ReplyLength = Me.PollReplyLength
            ' A due time of zero makes the first tick fire immediately, so polling resumes without
            ' waiting one SampleInterval.
            Me.PollTimer.Change(0, Me.SampleInterval)
            Me.PictureBox7.Image = Me.PlayBitmap
        Else
            Me.PlayState = 0
            ' Infinite for both values suspends the timer without disposing it, so PLAY can
            ' restart it later.
            Me.PollTimer.Change(Threading.Timeout.Infinite, Threading.Timeout.Infinite)
            If Me.SerialPort1.IsOpen Then
                Me.SerialPort1.DiscardInBuffer()
            End If
            Me.PictureBox7.Image = Me.StopBitmap
        End If
    End Sub
End Class
