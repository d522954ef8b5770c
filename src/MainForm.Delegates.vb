' Adds a private delegate type taking one Boolean argument to the MainForm form.
Imports System.IO.Ports
Imports System.Windows.Forms
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    Private Delegate Sub ReadFrameHandler(State As Boolean)

End Class
