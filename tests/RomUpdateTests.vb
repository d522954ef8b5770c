<Order(3)>
Public Class RomUpdateTests
    Private Sensor As Process

    <TearDown>
    Public Sub StopTheSensor()
        If Sensor IsNot Nothing Then StopSensor(Sensor)
        Sensor = Nothing
        My.Forms.EmissivityForm.TextBox_ID.Text = "1"
        My.Forms.MainForm.CheckBox_EXPANSION.Checked = False
    End Sub

    ''' <summary>
    ''' Opens the stand-in's port with polling stopped and shows the ROM update window.
    ''' </summary>
    Private Function OpenRomWindow(sensorArguments As String) As EmissivityForm
        Sensor = StartSensor(sensorArguments)
        Dim form As MainForm = OpenMainForm()
        form.Bt_COM_OPEN.PerformClick()
        form.CheckBox_EXPANSION.Checked = True
        Messages.Clear()
        Return My.Forms.EmissivityForm
    End Function

    Private Function Reply(button As Button) As String
        Messages.Clear()
        button.PerformClick()
        ' Reply waits up to 5 seconds for the first box, and joining with "|" makes any extra
        ' message fail the comparison.
        WaitFor(Function() Messages.Count > 0)
        Return String.Join("|", Messages)
    End Function

    <Test>
    Public Sub ReadShowsTheDeviceEmissivity()
        Dim rom As EmissivityForm = OpenRomWindow("25.5 -3.2")
        rom.BT_READ_EMISSIVITY.PerformClick()
        Assert.That(WaitFor(Function() rom.LB_EMISSIVITY.Text = "0.95"), [Is].True)
    End Sub

    <Test>
    Public Sub SetStoresTheEmissivityInHundredths()
        Dim rom As EmissivityForm = OpenRomWindow("25.5 -3.2")
        rom.TextBox_Modify_E_Value.Text = "0.80"
        Assert.That(Reply(rom.BT_SET_EMISSIVITY), [Is].EqualTo("ROM Updated."))
        rom.BT_READ_EMISSIVITY.PerformClick()
        Assert.That(WaitFor(Function() rom.LB_EMISSIVITY.Text = "0.8"), [Is].True)
    End Sub

    <Test>
    Public Sub ChangeIdMovesThePollToTheNewId()
        Dim rom As EmissivityForm = OpenRomWindow("31.0 7.5")
        rom.TextBox_ID.Text = "5"
        Assert.That(Reply(rom.BT_CHANGE_ID), [Is].EqualTo("ROM Updated."))
        Dim form As MainForm = My.Forms.MainForm
        form.RadioButton_PLAY.PerformClick()
        Assert.That(WaitFor(Function() form.LB_OBJECT.Text = "31.0" AndAlso form.LB_SENSOR.Text = "7.5"), [Is].True)
        form.RadioButton_STOP.PerformClick()
    End Sub

    <Test>
    Public Sub WrongInputAndAClosedPortAreRefused()
        ' Discarding the window makes the next access build a new one while the port is closed,
        ' and the read must be refused.
        My.Forms.EmissivityForm = Nothing
        My.Forms.MainForm.CheckBox_EXPANSION.Checked = True
        Assert.That(Reply(My.Forms.EmissivityForm.BT_READ_EMISSIVITY), [Is].EqualTo("See COM port!"))
        My.Forms.MainForm.CheckBox_EXPANSION.Checked = False

        Dim rom As EmissivityForm = OpenRomWindow("25.5 -3.2")
        rom.TextBox_Modify_E_Value.Text = ""
        Assert.That(Reply(rom.BT_SET_EMISSIVITY), [Is].EqualTo("Enter an emissivity value!"))
        ' An empty emissivity box is expected to be refilled with 1.00.
        Assert.That(rom.TextBox_Modify_E_Value.Text, [Is].EqualTo("1.00"))
        rom.TextBox_Modify_E_Value.Text = "1.5"
        Assert.That(Reply(rom.BT_SET_EMISSIVITY), [Is].EqualTo("Range 0.00 ~ 1.00 !!"))
        rom.TextBox_ID.Text = ""
        Assert.That(Reply(rom.BT_CHANGE_ID), [Is].EqualTo("Enter a device ID!"))
        rom.TextBox_ID.Text = "300"
        Assert.That(Reply(rom.BT_CHANGE_ID), [Is].EqualTo("Range 0 ~ 255 !!"))

        Dim typed As Func(Of Char, Boolean) =
            Function(key)
                Dim press As New KeyPressEventArgs(key)
                Raise(rom.TextBox_ID, "OnKeyPress", press)
                Return Not press.Handled
            End Function
        ' A key counts as typed when Handled stays False: a letter is refused, while a digit and
        ' backspace (ChrW(8)) get through.
        Assert.That({typed("a"c), typed("7"c), typed(ChrW(8))}, [Is].EqualTo({False, True, True}))
    End Sub
End Class
