<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmissivityForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        Me.components = New System.ComponentModel.Container()
        Me.TOP_bar = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox_ID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BT_CHANGE_ID = New System.Windows.Forms.Button()
        Me.BT_SET_EMISSIVITY = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox_Modify_E_Value = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BT_READ_EMISSIVITY = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LB_EMISSIVITY = New System.Windows.Forms.Label()
        Me.Timer_100ms = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TOP_bar.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TOP_bar
        '
        Me.TOP_bar.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TOP_bar.Controls.Add(Me.PictureBox6)
        Me.TOP_bar.Dock = System.Windows.Forms.DockStyle.Top
        Me.TOP_bar.Location = New System.Drawing.Point(0, 0)
        Me.TOP_bar.Name = "TOP_bar"
        Me.TOP_bar.Size = New System.Drawing.Size(383, 38)
        Me.TOP_bar.TabIndex = 2
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(7, 9)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.TabIndex = 11
        Me.PictureBox6.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(24, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 18)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "ROM_UPDATE"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(199, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(174, 21)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "변조기 설정"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.TextBox_ID)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 205)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(257, 55)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "IRTM340 & IRTM3400HT Setting"
        '
        'TextBox_ID
        '
        Me.TextBox_ID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox_ID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox_ID.Location = New System.Drawing.Point(70, 20)
        Me.TextBox_ID.MaxLength = 3
        Me.TextBox_ID.Name = "TextBox_ID"
        Me.TextBox_ID.Size = New System.Drawing.Size(114, 23)
        Me.TextBox_ID.TabIndex = 46
        Me.TextBox_ID.Text = "1"
        Me.TextBox_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_ID.WordWrap = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 185)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 19)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "If Change ID"
        '
        'BT_CHANGE_ID
        '
        Me.BT_CHANGE_ID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BT_CHANGE_ID.FlatAppearance.BorderSize = 1
        Me.BT_CHANGE_ID.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.BT_CHANGE_ID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_CHANGE_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular)
        Me.BT_CHANGE_ID.ForeColor = System.Drawing.Color.Black
        Me.BT_CHANGE_ID.Location = New System.Drawing.Point(277, 225)
        Me.BT_CHANGE_ID.Name = "BT_CHANGE_ID"
        Me.BT_CHANGE_ID.Size = New System.Drawing.Size(84, 27)
        Me.BT_CHANGE_ID.TabIndex = 44
        Me.BT_CHANGE_ID.Text = "Change ID"
        Me.BT_CHANGE_ID.UseVisualStyleBackColor = False
        '
        'BT_SET_EMISSIVITY
        '
        Me.BT_SET_EMISSIVITY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BT_SET_EMISSIVITY.FlatAppearance.BorderSize = 1
        Me.BT_SET_EMISSIVITY.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.BT_SET_EMISSIVITY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_SET_EMISSIVITY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular)
        Me.BT_SET_EMISSIVITY.ForeColor = System.Drawing.Color.Black
        Me.BT_SET_EMISSIVITY.Location = New System.Drawing.Point(277, 130)
        Me.BT_SET_EMISSIVITY.Name = "BT_SET_EMISSIVITY"
        Me.BT_SET_EMISSIVITY.Size = New System.Drawing.Size(84, 27)
        Me.BT_SET_EMISSIVITY.TabIndex = 43
        Me.BT_SET_EMISSIVITY.Text = "Set"
        Me.BT_SET_EMISSIVITY.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.TextBox_Modify_E_Value)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(100, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(165, 49)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Emissivity Value (E)"
        '
        'TextBox_Modify_E_Value
        '
        Me.TextBox_Modify_E_Value.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox_Modify_E_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Modify_E_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox_Modify_E_Value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox_Modify_E_Value.Location = New System.Drawing.Point(80, 17)
        Me.TextBox_Modify_E_Value.MaxLength = 4
        Me.TextBox_Modify_E_Value.Name = "TextBox_Modify_E_Value"
        Me.TextBox_Modify_E_Value.Size = New System.Drawing.Size(60, 26)
        Me.TextBox_Modify_E_Value.TabIndex = 25
        Me.TextBox_Modify_E_Value.Text = "1.00"
        Me.TextBox_Modify_E_Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_Modify_E_Value.WordWrap = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(20, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "E : "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(28, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "E 값 수정"
        '
        'BT_READ_EMISSIVITY
        '
        Me.BT_READ_EMISSIVITY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BT_READ_EMISSIVITY.FlatAppearance.BorderSize = 1
        Me.BT_READ_EMISSIVITY.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.BT_READ_EMISSIVITY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT_READ_EMISSIVITY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular)
        Me.BT_READ_EMISSIVITY.ForeColor = System.Drawing.Color.Black
        Me.BT_READ_EMISSIVITY.Location = New System.Drawing.Point(277, 65)
        Me.BT_READ_EMISSIVITY.Name = "BT_READ_EMISSIVITY"
        Me.BT_READ_EMISSIVITY.Size = New System.Drawing.Size(86, 27)
        Me.BT_READ_EMISSIVITY.TabIndex = 42
        Me.BT_READ_EMISSIVITY.Text = "Read"
        Me.BT_READ_EMISSIVITY.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.LB_EMISSIVITY)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(30, 50)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(235, 49)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Emissivity Value (E)"
        '
        'LB_EMISSIVITY
        '
        Me.LB_EMISSIVITY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_EMISSIVITY.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular)
        Me.LB_EMISSIVITY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LB_EMISSIVITY.Location = New System.Drawing.Point(90, 19)
        Me.LB_EMISSIVITY.Name = "LB_EMISSIVITY"
        Me.LB_EMISSIVITY.Size = New System.Drawing.Size(75, 27)
        Me.LB_EMISSIVITY.TabIndex = 2
        Me.LB_EMISSIVITY.Text = "-----"
        Me.LB_EMISSIVITY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Location = New System.Drawing.Point(8, 133)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.TabIndex = 3
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(8, 68)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'EmissivityForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(383, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BT_CHANGE_ID)
        Me.Controls.Add(Me.BT_SET_EMISSIVITY)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.BT_READ_EMISSIVITY)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TOP_bar)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.Name = "ROM_UPDATE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ROM_UPDATE"
        Me.TOP_bar.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TOP_bar As Panel
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TextBox_ID As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents BT_CHANGE_ID As Button
    Friend WithEvents BT_SET_EMISSIVITY As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TextBox_Modify_E_Value As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents BT_READ_EMISSIVITY As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents LB_EMISSIVITY As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Timer_100ms As Timer
End Class
