''' <summary>
''' Closing this form unchecks the sensor list check box reached through `MainForm.ActiveForm`, if
''' that box is checked.
''' </summary>
Public NotInheritable Class ProductListForm

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub ProductListForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The check box's state is changed only when it is checked; an unchecked box is left as it
        ' is.
        If MainForm.ActiveForm.CheckBox_SensorList.Checked Then
            MainForm.ActiveForm.CheckBox_SensorList.CheckState = CheckState.Unchecked
        End If
    End Sub
End Class
