Partial Public NotInheritable Class MainForm
    Inherits Form

    '* Declaration
    '** Variable


    ''' <summary>
    ''' Any exception in the body is caught below and turned into a message box, so nothing
    ''' propagates to the caller.
    ''' </summary>
    Private Sub Bt_COM_OPEN_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
                MessageBox.Show(ResourceStrings.GetString(569))
            End If

            ' Only this branch updates control states on this form and on EmissivityForm. Otherwise a
            ' message is shown and no control changes.
            If ComboBox_COMLIST.Items.Count > RegisterReader.GetValue(468) Then
                SerialPort1.PortName = CStr(ComboBox_COMLIST.SelectedItem)
                SerialPort1.Open()
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()

                Bt_COM_OPEN.Enabled = RegisterReader.GetValue(472) <> 0
                Bt_COM_CLOSE.Enabled = RegisterReader.GetValue(476) <> 0
                Bt_Find_COM.Enabled = RegisterReader.GetValue(480) <> 0

                LB_CONNECTION.Text = CStr(My.Settings.Item(ResourceStrings.GetString(111)))
                Label17.Text = ResourceStrings.GetString(610)
                RadioButton_PLAY.Enabled = RegisterReader.GetValue(484) <> 0
                RadioButton_STOP.Enabled = RegisterReader.GetValue(488) <> 0
                My.Forms.EmissivityForm.BT_READ_EMISSIVITY.Enabled = RegisterReader.GetValue(492) <> 0
                My.Forms.EmissivityForm.BT_SET_EMISSIVITY.Enabled = RegisterReader.GetValue(496) <> 0
                My.Forms.EmissivityForm.BT_CHANGE_ID.Enabled = RegisterReader.GetValue(500) <> 0
            Else
                MessageBox.Show(ResourceStrings.GetString(623))
            End If
        Catch ex As Exception
            MessageBox.Show(ResourceStrings.GetString(670))
        End Try
    End Sub

    ''' <summary>
    ''' PlayState is reset only when it equals the value read at register 504. CByte throws
    ''' OverflowException if the replacement value falls outside 0 to 255.
    ''' </summary>
    Private Sub Bt_COM_CLOSE_Click(ByVal sender As Object, ByVal e As EventArgs)
        If PlayState = RegisterReader.GetValue(504) Then
            PlayState = CByte(RegisterReader.GetValue(508))
            RadioButton_STOP.Checked = RegisterReader.GetValue(512) <> 0
        End If
        ' This runs before the validity check on both paths, including the early exit.
        SerialPort1.Close()
        ' A failed check disables or enables the option controls and exits. The message below is
        ' shown only when the check passes.
        If Not SerialPort1.IsOpen Then
            Bt_COM_OPEN.Enabled = RegisterReader.GetValue(516) <> 0
            Bt_COM_CLOSE.Enabled = RegisterReader.GetValue(520) <> 0
            Bt_Find_COM.Enabled = RegisterReader.GetValue(524) <> 0

            LB_CONNECTION.Text = CStr(My.Settings.Item(ResourceStrings.GetString(128)))
            Label17.Text = ResourceStrings.GetString(771)
            RadioButton_PLAY.Enabled = RegisterReader.GetValue(528) <> 0
            RadioButton_STOP.Enabled = RegisterReader.GetValue(532) <> 0
            My.Forms.EmissivityForm.BT_READ_EMISSIVITY.Enabled = RegisterReader.GetValue(536) <> 0
            My.Forms.EmissivityForm.BT_SET_EMISSIVITY.Enabled = RegisterReader.GetValue(540) <> 0
            My.Forms.EmissivityForm.BT_CHANGE_ID.Enabled = RegisterReader.GetValue(544) <> 0
            Exit Sub
        End If

        MessageBox.Show(ResourceStrings.GetString(784))
    End Sub

    ''' <summary>
    ''' LogFile is rebuilt only in the first branch. The other branch leaves it as it was and
    ''' changes LineNumber instead.
    ''' </summary>
    Private Sub CheckBox_FILE_SAVE_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox_FILE_SAVE.CheckState = RegisterReader.GetValue(548) Then
            Dim parts As String() = New String(RegisterReader.GetValue(552) - 1) {}
            ' Each index comes from a register and must lie inside the array above, or an
            ' IndexOutOfRangeException is raised.
            parts(RegisterReader.GetValue(556)) = LogFolder
            parts(RegisterReader.GetValue(560)) = Format(Date.Now, ResourceStrings.GetString(835))
            parts(RegisterReader.GetValue(564)) = Format(Date.Now.Hour, ResourceStrings.GetString(858))
            parts(RegisterReader.GetValue(568)) = Format(Date.Now.Minute, ResourceStrings.GetString(865))
            parts(RegisterReader.GetValue(572)) = Format(Date.Now.Second, ResourceStrings.GetString(872))
            parts(RegisterReader.GetValue(576)) = ResourceStrings.GetString(879)
            LogFile = String.Concat(parts)
            SaveToFile = RegisterReader.GetValue(580) <> 0
        Else
            LineNumber = RegisterReader.GetValue(584)
            SaveToFile = RegisterReader.GetValue(588) <> 0
        End If
    End Sub

    ''' <summary>
    ''' Toggles ProductListForm: it is shown while the box is checked, otherwise hidden.
    ''' </summary>
    Private Sub CheckBox_SensorList_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox_SensorList.Checked Then
            My.Forms.ProductListForm.Show()
        Else
            My.Forms.ProductListForm.Hide()
        End If
    End Sub

    ''' <summary>
    ''' The helper window is placed next to this form, offset on X only, before it is shown.
    ''' Otherwise it is hidden.
    ''' </summary>
    Private Sub CheckBox_EXPANSION_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox_EXPANSION.Checked Then
            ' Only the X coordinate gets the register offset. Y below is copied from the form
            ' location unchanged.
            RomWindowLocation.X = Me.Location.X + RegisterReader.GetValue(592)
            RomWindowLocation.Y = Me.Location.Y
            My.Forms.EmissivityForm.Location = RomWindowLocation
            ' The cursor is moved to the same point the helper window was given.
            Cursor.Position = RomWindowLocation
            My.Forms.EmissivityForm.Show()
        Else
            My.Forms.EmissivityForm.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Both branches write to the same target and differ only in the register pair used.
    ''' </summary>
    Private Sub CheckBox_OBJECT_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox_OBJECT.Checked Then
            Chart1.Series(RegisterReader.GetValue(596)).BorderWidth = RegisterReader.GetValue(600)
        Else
            Chart1.Series(RegisterReader.GetValue(604)).BorderWidth = RegisterReader.GetValue(608)
        End If
    End Sub

    Private Sub CheckBox_Sensor_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If CheckBox_Sensor.Checked Then
            Chart1.Series(RegisterReader.GetValue(612)).BorderWidth = RegisterReader.GetValue(616)
        Else
            Chart1.Series(RegisterReader.GetValue(620)).BorderWidth = RegisterReader.GetValue(624)
        End If
    End Sub

End Class
