''' <summary>
''' These tests check the main form's side windows and chart boxes without a sensor. The sensor list
''' box and the expansion box each show and hide their window. The ROM window opens at the main
''' window's right edge and follows a drag on its bar. Each series box changes the border width of
''' its own series only.
''' </summary>
<Order(4)>
Public Class SideWindowTests

    <Test>
    Public Sub TheSensorListFollowsItsBox()
        Dim form As MainForm = OpenMainForm()
        form.CheckBox_SensorList.Checked = True
        Assert.That(My.Forms.ProductListForm.Visible, [Is].True)
        form.CheckBox_SensorList.Checked = False
        Assert.That(My.Forms.ProductListForm.Visible, [Is].False)

        form.CheckBox_SensorList.Checked = True
        ' Closing the list window itself must clear the box, and checking the box again must show
        ' the window again.
        My.Forms.ProductListForm.Close()
        Application.DoEvents()
        Assert.That(form.CheckBox_SensorList.Checked, [Is].False)
        form.CheckBox_SensorList.Checked = True
        Assert.That(My.Forms.ProductListForm.Visible, [Is].True)
        form.CheckBox_SensorList.Checked = False
    End Sub

    <Test>
    Public Sub TheRomWindowOpensBesideTheMainWindowAndDrags()
        Dim form As MainForm = OpenMainForm()
        form.CheckBox_EXPANSION.Checked = True
        Dim rom As EmissivityForm = My.Forms.EmissivityForm
        ' The ROM window is expected at the main window's top-right corner, with the cursor placed
        ' at the same point.
        Dim beside As New Point(form.Location.X + form.Width, form.Location.Y)
        Assert.That(rom.Visible, [Is].True)
        Assert.That({rom.Location, Cursor.Position}, [Is].EqualTo({beside, beside}))

        ' The press at x = 10 and the move to x = 14 drag the window 4 pixels to the right, with y
        ' unchanged.
        Raise(rom.TOP_bar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
        Raise(rom.TOP_bar, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 14, 5, 0))
        Assert.That(rom.Location, [Is].EqualTo(New Point(beside.X + 4, beside.Y)))

        form.CheckBox_EXPANSION.Checked = False
        Assert.That(rom.Visible, [Is].False)
    End Sub

    <Test>
    Public Sub EachSeriesBoxShowsOrHidesOnlyItsSeries()
        Dim form As MainForm = OpenMainForm()
        ' A border width of 0 marks a hidden series and 2 a shown one.
        Dim widths As Func(Of Integer()) = Function() form.Chart1.Series.Select(Function(s) s.BorderWidth).ToArray()
        form.CheckBox_OBJECT.Checked = False
        Assert.That(widths(), [Is].EqualTo({0, 2}))
        form.CheckBox_OBJECT.Checked = True
        form.CheckBox_Sensor.Checked = False
        Assert.That(widths(), [Is].EqualTo({2, 0}))
        form.CheckBox_Sensor.Checked = True
        Assert.That(widths(), [Is].EqualTo({2, 2}))
    End Sub
End Class
