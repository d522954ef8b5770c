''' <summary>
''' Reads an IR sensor's emissivity, writes a new one, and changes the sensor's ID, all over
''' MainForm's serial port; the window can also be dragged by TOP_bar. Each button handler checks
''' that no request is pending and the port is open. It then records the command in CMD_Type, sets
''' MainForm.ReplyLength, sends a packet through MainForm.Config.SendPacket and starts Timer_100ms.
''' The tick handler reads the reply and checks its CRC, then acts according to CMD_Type. DeviceId,
''' ReplyLength, FrameBuffer, FrameLength and the CRC fields all live on MainForm and are shared
''' with it.
''' </summary>
Public Class EmissivityForm

    Dim IRTM340_Change_ID As Byte = &H24
    Dim IRTM3400HT_Set_Emiisivity As Byte = &H22
    Dim IRTM3400HT_Reading_Emiisivity As Byte = &H1C
    ''' <summary>
    ''' Remembers which request is outstanding so the tick handler can interpret the reply; the
    ''' initial &amp;HFF matches none of the Case values, so a reply with no request selects
    ''' nothing.
    ''' </summary>
    Dim CMD_Type As Byte = &HFF
    Public _deviceId As Byte = 0

    ''' <summary>
    ''' Cursor position inside TOP_bar at mouse-down, used as the drag anchor.
    ''' </summary>
    Private nMouseDirX As New Point()

#Region "Move_Event"
    Private Sub TOP_bar_MouseDown(sender As Object, e As MouseEventArgs) Handles TOP_bar.MouseDown
        nMouseDirX = e.Location
    End Sub

    Private Sub TOP_bar_MouseMove(sender As Object, e As MouseEventArgs) Handles TOP_bar.MouseMove

        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' Shifts the form by how far the cursor moved from the anchor: grabbed at (30,10) and
            ' moved to (45,12), the form moves 15 right and 2 down.
            Me.Location = New Point(Me.Location.X - (nMouseDirX.X - e.X), Me.Location.Y - (nMouseDirX.Y - e.Y))
        End If
    End Sub

#End Region

    Private Sub TextBox_ID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox_ID.KeyPress
        ' Only backspace (8) and the digits '0' to '9' (48 to 57) get through; any other key is
        ' swallowed by setting Handled.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = False
        End If
    End Sub

    Public Sub ReadEmissivityClick(sender As Object, e As EventArgs) Handles BT_READ_EMISSIVITY.Click

        ' An enabled timer means a reply is still pending, so a click during that time does
        ' nothing.
        If Not Timer_100ms.Enabled Then
            LB_EMISSIVITY.Text = "-----"

            If MainForm.SerialPort1.IsOpen Then

                CMD_Type = IRTM3400HT_Reading_Emiisivity

                '----- Send Read Packet ---------
                MainForm.Config.SendPacket(MainForm.DeviceId, MainForm.Config.ReadCommand, IRTM3400HT_Reading_Emiisivity, 1)
                ' Tells the tick handler how many bytes a valid reply to this command must have.
                MainForm.ReplyLength = MainForm.ReadReplyLength

                Timer_100ms.Interval = 100
                ' The reply is checked once, 100 ms after sending, with no retry.
                Timer_100ms.Start()
            Else
                MessageBox.Show("See COM port!")
            End If
        End If

    End Sub

    Private Sub BT_SET_EMISSIVITY_Click(sender As Object, e As EventArgs) Handles BT_SET_EMISSIVITY.Click

        If Not Timer_100ms.Enabled Then
            If MainForm.SerialPort1.IsOpen Then

                If Not String.IsNullOrEmpty(TextBox_Modify_E_Value.Text) Then
                    ' The value is scaled by 100 for sending, so 0.85 goes out as 85.
                    If (Val(TextBox_Modify_E_Value.Text) >= 0) = True And (Val(TextBox_Modify_E_Value.Text) <= 1) = True Then

                        CMD_Type = IRTM3400HT_Set_Emiisivity
                        MainForm.Config.SendPacket(MainForm.DeviceId, MainForm.Config.WriteCommand, IRTM3400HT_Set_Emiisivity, Val(TextBox_Modify_E_Value.Text) * 100)
                        MainForm.ReplyLength = MainForm.SetReplyLength

                        Timer_100ms.Interval = 100
                        Timer_100ms.Start()

                    Else
                        MessageBox.Show("Range 0.00 ~ 1.00 !!")
                    End If
                Else
                    ' An empty box is refilled with a default of 1.00 before the warning is shown.
                    TextBox_Modify_E_Value.Text = "1.00"
                    MessageBox.Show("Enter an emissivity value!")
                End If
            Else
                MessageBox.Show("See COM port!")
            End If
        End If

    End Sub

    Private Sub BT_CHANGE_ID_Click(sender As Object, e As EventArgs) Handles BT_CHANGE_ID.Click

        If Not Timer_100ms.Enabled Then
            If MainForm.SerialPort1.IsOpen Then

                ' Val of an empty box is 0, so empty text passes this test and is caught by the
                ' ElseIf below.
                If Val(TextBox_ID.Text) > 255 Then
                    MessageBox.Show("Range 0 ~ 255 !!")
                ElseIf Not String.IsNullOrEmpty(TextBox_ID.Text) Then
                    ' DeviceId is updated before sending, so later read and set commands address
                    ' the new ID.
                    MainForm.DeviceId = CByte(TextBox_ID.Text)

                    CMD_Type = IRTM340_Change_ID
                    MainForm.ReplyLength = MainForm.IdReplyLength

                    ' Unlike the read and set commands, this packet goes to address 0 rather than
                    ' DeviceId.
                    MainForm.Config.SendPacket(0, MainForm.Config.WriteCommand, IRTM340_Change_ID, MainForm.DeviceId)

                    Timer_100ms.Interval = 100
                    Timer_100ms.Start()
                Else
                    MainForm.DeviceId = 1
                    TextBox_ID.Text = CStr(MainForm.DeviceId)
                    MessageBox.Show("Enter a device ID!")
                End If
            Else
                MessageBox.Show("See COM port!")
            End If
        End If

    End Sub

    Private Sub Timer_100ms_Tick(sender As Object, e As EventArgs) Handles Timer_100ms.Tick

        Timer_100ms.Stop()

        If MainForm.SerialPort1.IsOpen Then

            ' Snapshot of the bytes waiting after the 100 ms delay.
            MainForm.FrameLength = CUShort(MainForm.SerialPort1.BytesToRead)

            ' A reply is accepted only when exactly ReplyLength bytes are waiting. Otherwise
            ' the buffer is cleared so stale bytes cannot be read as part of the next reply.
            If MainForm.FrameLength = MainForm.ReplyLength Then

                ' Sized to hold exactly the received frame.
                ReDim MainForm.FrameBuffer(MainForm.FrameLength - 1)
                MainForm.SerialPort1.Read(MainForm.FrameBuffer, 0, MainForm.FrameLength)

                ' CRC covers every byte except the last two, which carry the received CRC high
                ' byte first; for example, trailing bytes &H12, &H34 give &H1234.
                MainForm.Config.CalculatedCrc = MainForm.Config.ComputeCrc(MainForm.FrameBuffer, CUShort(MainForm.FrameLength - 2))
                MainForm.Config.ReceivedCrc = MainForm.FrameBuffer(MainForm.FrameLength - 2)
                MainForm.Config.ReceivedCrc <<= 8
                MainForm.Config.ReceivedCrc = MainForm.Config.ReceivedCrc Or MainForm.FrameBuffer(MainForm.FrameLength - 1)

                If MainForm.Config.CalculatedCrc = MainForm.Config.ReceivedCrc Then
                    Select Case CMD_Type
                        Case IRTM340_Change_ID
                            ' The sensor echoes the stored ID at index 3; a match with the typed
                            ' ID confirms the write.
                            If Val(TextBox_ID.Text) = MainForm.FrameBuffer(3) Then
                                MessageBox.Show("ROM Updated.")
                            Else
                                MessageBox.Show("ROM Not Updated.")
                            End If

                        Case IRTM3400HT_Reading_Emiisivity
                            ' A raw byte of 95 is displayed as 0.95.
                            LB_EMISSIVITY.Text = CStr(MainForm.FrameBuffer(3) / 100.0!)

                        Case IRTM3400HT_Set_Emiisivity
                            ' Confirmed when the echoed byte divided by 100 equals the entered
                            ' value; for example, 0.85 matches a byte of 85.
                            If Val(TextBox_Modify_E_Value.Text) = MainForm.FrameBuffer(3) / 100 Then
                                MessageBox.Show("ROM Updated.")
                            Else
                                MessageBox.Show("ROM Not Updated.")
                            End If
                    End Select
                Else
                    MessageBox.Show("Not Received Data from IR Sensor. ( ROM Not Updated )")
                End If
            Else
                MainForm.SerialPort1.DiscardInBuffer()
                MessageBox.Show("Not Received Data from IR Sensor. ( ROM Not Updated )")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps DeviceId matched to the typed ID, so reads and sets target it even without pressing
    ''' the change-ID button.
    ''' </summary>
    Private Sub TextBox_ID_TextChanged(sender As Object, e As EventArgs) Handles TextBox_ID.TextChanged
        ' An empty box, or an ID above 255, falls back to ID 1, so DeviceId always holds a value.
        If String.IsNullOrEmpty(TextBox_ID.Text) OrElse Val(TextBox_ID.Text) > 255 Then
            MainForm.DeviceId = 1
        Else
            MainForm.DeviceId = CByte(TextBox_ID.Text)
        End If
    End Sub
End Class
