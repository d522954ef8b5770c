<Assembly: Apartment(Threading.ApartmentState.STA)>

<Order(1)>
Public Class StartTests

    <Test>
    Public Sub StartShowsTheChartTheLogFolderAndThePorts()
        Dim logFolder As String = IO.Path.Combine(Application.StartupPath, "DataLog")
        ' Deleting DataLog first means the later existence check can only pass if showing the form
        ' creates the folder again.
        If IO.Directory.Exists(logFolder) Then IO.Directory.Delete(logFolder, True)
        Dim form As MainForm = My.Forms.MainForm
        form.Show()
        Application.DoEvents()
        Assert.That(form.Chart1.ChartAreas.Count, [Is].EqualTo(1))
        Assert.That(form.Chart1.Series.Select(Function(s) s.Name), [Is].EqualTo({"OBJECT", "SENSOR"}))
        ' Each series must already hold at least one point right after the first show, before any
        ' port is opened or polled.
        Assert.That(form.Chart1.Series.All(Function(s) s.Points.Count > 0), [Is].True)
        Assert.That(IO.Directory.Exists(logFolder), [Is].True)
        Assert.That(form.ComboBox_COMLIST.Items.Cast(Of String)(), [Is].EquivalentTo(IO.Ports.SerialPort.GetPortNames()))
        Assert.That(form.ComboBox_COMLIST.SelectedIndex, [Is].EqualTo(0))
    End Sub
End Class
