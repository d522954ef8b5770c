<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductListForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM1", "COAXIAL", "700W"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM1", "COAXIAL", "700W"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM1", "COAXIAL", "700W"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM1", "COAXIAL", "700W"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM1", "COAXIAL", "700W"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"TOP-20-CALLETIA", "DISP", "COM3", "COAXIAL", "700W"}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"TOP-20-CALLETIA", "DISP", "COM3", "COAXIAL", "700W"}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"TOP-20-CALLETIA", "DISP", "COM3", "COAXIAL", "700W"}, -1)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"TOP-20-CALLETIA", "DISP", "COM3", "COAXIAL", "700W"}, -1)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"TOP-20-CALLETIA", "DISP", "COM3", "COAXIAL", "700W"}, -1)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM3", "COAXIAL", "700W"}, -1)
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM2", "COAXIAL", "700W"}, -1)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM2", "COAXIAL", "700W"}, -1)
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM2", "COAXIAL", "700W"}, -1)
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM2", "COAXIAL", "700W"}, -1)
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM2", "COAXIAL", "700W"}, -1)
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM2", "COAXIAL", "700W"}, -1)
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM2", "COAXIAL", "700W"}, -1)
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"IlL-628-WDI", "DISP", "COM2", "COAXIAL", "700W"}, -1)
        Dim ListViewSubItem1 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "IlL-628-WDI")
        Dim ListViewSubItem2 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "CT2", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Tahoma", 10.0!))
        Dim ListViewSubItem3 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "COM3")
        Dim ListViewSubItem4 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "COAXIAL")
        Dim ListViewSubItem5 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "700W", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Tahoma", 10.0!))
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {ListViewSubItem1, ListViewSubItem2, ListViewSubItem3, ListViewSubItem4, ListViewSubItem5}, -1)
        Dim ListViewSubItem6 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "IlL-628-WDI")
        Dim ListViewSubItem7 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "CT2", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Tahoma", 10.0!))
        Dim ListViewSubItem8 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "COM3")
        Dim ListViewSubItem9 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "COAXIAL")
        Dim ListViewSubItem10 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "700W", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Tahoma", 10.0!))
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {ListViewSubItem6, ListViewSubItem7, ListViewSubItem8, ListViewSubItem9, ListViewSubItem10}, -1)
        Dim ListViewSubItem11 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "TOP-20-CALLETIA")
        Dim ListViewSubItem12 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "DISP", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Tahoma", 10.0!))
        Dim ListViewSubItem13 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "COM3")
        Dim ListViewSubItem14 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "COAXIAL")
        Dim ListViewSubItem15 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "700W", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Tahoma", 10.0!))
        Dim ListViewItem22 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {ListViewSubItem11, ListViewSubItem12, ListViewSubItem13, ListViewSubItem14, ListViewSubItem15}, -1)
        Dim ListViewSubItem16 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "IlL-628-WDI")
        Dim ListViewSubItem17 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "DISP", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Tahoma", 10.0!))
        Dim ListViewSubItem18 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "COM3")
        Dim ListViewSubItem19 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "COAXIAL")
        Dim ListViewSubItem20 As System.Windows.Forms.ListViewItem.ListViewSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "700W", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Tahoma", 10.0!))
        Dim ListViewItem23 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {ListViewSubItem16, ListViewSubItem17, ListViewSubItem18, ListViewSubItem19, ListViewSubItem20}, -1)
        Me.ListView_Temp = New System.Windows.Forms.ListView()
        Me.Header_PN = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Header_Support = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Header_COM = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Header_FOV = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Header_POWER = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ListView_Temp
        '
        Me.ListView_Temp.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ListView_Temp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Temp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Header_PN, Me.Header_Support, Me.Header_COM, Me.Header_FOV, Me.Header_POWER})
        Me.ListView_Temp.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ListView_Temp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListView_Temp.FullRowSelect = True
        Me.ListView_Temp.GridLines = True
        Me.ListView_Temp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem20.UseItemStyleForSubItems = False
        ListViewItem21.UseItemStyleForSubItems = False
        ListViewItem22.UseItemStyleForSubItems = False
        ListViewItem23.UseItemStyleForSubItems = False
        Me.ListView_Temp.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17, ListViewItem18, ListViewItem19, ListViewItem20, ListViewItem21, ListViewItem22, ListViewItem23})
        Me.ListView_Temp.Location = New System.Drawing.Point(12, 12)
        Me.ListView_Temp.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ListView_Temp.MultiSelect = False
        Me.ListView_Temp.Name = "ListView_Temp"
        Me.ListView_Temp.Size = New System.Drawing.Size(905, 330)
        Me.ListView_Temp.TabIndex = 5
        Me.ListView_Temp.TabStop = False
        Me.ListView_Temp.UseCompatibleStateImageBehavior = False
        Me.ListView_Temp.View = System.Windows.Forms.View.Details
        '
        'Header_PN
        '
        Me.Header_PN.Text = "PN"
        Me.Header_PN.Width = 150
        '
        'Header_Support
        '
        Me.Header_Support.Text = "SUPPORT"
        Me.Header_Support.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Header_Support.Width = 180
        '
        'Header_COM
        '
        Me.Header_COM.Text = "COM"
        Me.Header_COM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Header_COM.Width = 100
        '
        'Header_FOV
        '
        Me.Header_FOV.Text = "FOV"
        Me.Header_FOV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Header_POWER
        '
        Me.Header_POWER.Text = "POWER"
        Me.Header_POWER.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(16, 397)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Seleziona I/F"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(16, 373)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(235, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Tabella con frequanza di interrogazione seriale:"
        '
        'ProductListForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(929, 425)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListView_Temp)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmPrev4S"
        Me.Text = "To be deleted"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ListView_Temp As System.Windows.Forms.ListView
    Friend WithEvents Header_PN As System.Windows.Forms.ColumnHeader
    Friend WithEvents Header_Support As System.Windows.Forms.ColumnHeader
    Friend WithEvents Header_COM As System.Windows.Forms.ColumnHeader
    Friend WithEvents Header_FOV As System.Windows.Forms.ColumnHeader
    Friend WithEvents Header_POWER As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
