''' <summary>
''' Runs the sensor stand-in under socat at /dev/ttyUSB0, pumps the test thread's messages while
''' waiting, and answers the program's message boxes, keeping their texts.
''' </summary>
Public Module Helpers
    Public Const Port As String = "/dev/ttyUSB0"
    Public ReadOnly Messages As New List(Of String)
    Private WithEvents MessageCloser As New Timer With {.Interval = 50, .Enabled = True}

    Public Function StartSensor(arguments As String) As Process
        Dim stub As String = IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "Sensor.exe")
        Dim socat As Process = Process.Start("socat", $"pty,raw,echo=0,link={Port} EXEC:""mono {stub} {arguments}""")
        Assert.That(WaitFor(Function() IO.File.Exists(Port)), [Is].True, "the sensor stand-in did not start")
        Return socat
    End Function

    Public Sub StopSensor(socat As Process)
        If My.Forms.MainForm.SerialPort1.IsOpen Then My.Forms.MainForm.Bt_COM_CLOSE.PerformClick()
        Process.Start("kill", socat.Id.ToString()).WaitForExit()
        socat.WaitForExit()
    End Sub

    ''' <summary>
    ''' Shows the main window once, lists the stand-in's port and selects it.
    ''' </summary>
    Public Function OpenMainForm() As MainForm
        Dim form As MainForm = My.Forms.MainForm
        form.Show()
        form.Bt_Find_COM.PerformClick()
        form.ComboBox_COMLIST.SelectedItem = Port
        Return form
    End Function

    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 5) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        While Not condition() AndAlso Date.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return condition()
    End Function

    Public Sub Pause(seconds As Double)
        WaitFor(Function() False, seconds)
    End Sub

    ''' <summary>
    ''' Raises a control's event as the user's key or mouse does, through its protected On... method.
    ''' </summary>
    Public Sub Raise(control As Control, method As String, arguments As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {arguments})
    End Sub

    Private Sub CloseMessages() Handles MessageCloser.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            Messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
            box.Close()
        Next
    End Sub
End Module
