<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.Manual = New System.Windows.Forms.HScrollBar()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.US = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.START = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Step1 = New System.Windows.Forms.RadioButton()
        Me.Sweep = New System.Windows.Forms.RadioButton()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.FS_Start = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Fail_Safe = New System.Windows.Forms.CheckBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Direction = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Setting = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.EPA = New System.Windows.Forms.HScrollBar()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Inputvolts1 = New System.Windows.Forms.TextBox()
        Me.Inputvolts2 = New System.Windows.Forms.TextBox()
        Me.current1 = New System.Windows.Forms.TextBox()
        Me.current2 = New System.Windows.Forms.TextBox()
        Me.deg_from_neutral1 = New System.Windows.Forms.TextBox()
        Me.deg_from_neutral2 = New System.Windows.Forms.TextBox()
        Me.motorvolts1 = New System.Windows.Forms.TextBox()
        Me.motorvolts2 = New System.Windows.Forms.TextBox()
        Me.pulse_in1 = New System.Windows.Forms.TextBox()
        Me.pulse_in2 = New System.Windows.Forms.TextBox()
        Me.Rectifie_filtered_torque1 = New System.Windows.Forms.TextBox()
        Me.Rectifie_filtered_torque2 = New System.Windows.Forms.TextBox()
        Me.deg_from_mech_center1 = New System.Windows.Forms.TextBox()
        Me.deg_from_mech_center2 = New System.Windows.Forms.TextBox()
        Me.Servo_firmware_version1 = New System.Windows.Forms.TextBox()
        Me.Servo_firmware_version2 = New System.Windows.Forms.TextBox()
        Me.Encoder1 = New System.Windows.Forms.TextBox()
        Me.Encoder2 = New System.Windows.Forms.TextBox()
        Me.Current_accumulator1 = New System.Windows.Forms.TextBox()
        Me.Current_accumulator2 = New System.Windows.Forms.TextBox()
        Me.Current_accumulator3 = New System.Windows.Forms.TextBox()
        Me.Current_accumulator4 = New System.Windows.Forms.TextBox()
        Me.Total_travel1 = New System.Windows.Forms.TextBox()
        Me.Total_travel2 = New System.Windows.Forms.TextBox()
        Me.Total_travel3 = New System.Windows.Forms.TextBox()
        Me.Total_travel4 = New System.Windows.Forms.TextBox()
        Me.Total_hour1 = New System.Windows.Forms.TextBox()
        Me.Total_hour2 = New System.Windows.Forms.TextBox()
        Me.Total_hour3 = New System.Windows.Forms.TextBox()
        Me.Total_hour4 = New System.Windows.Forms.TextBox()
        Me.Peak_torque1 = New System.Windows.Forms.TextBox()
        Me.Peak_torque2 = New System.Windows.Forms.TextBox()
        Me.status = New System.Windows.Forms.TextBox()
        Me.settings_from_servo1 = New System.Windows.Forms.TextBox()
        Me.settings_from_servo2 = New System.Windows.Forms.TextBox()
        Me.settings_from_servo3 = New System.Windows.Forms.TextBox()
        Me.checksum1 = New System.Windows.Forms.TextBox()
        Me.checksum2 = New System.Windows.Forms.TextBox()
        Me.motorvolts = New System.Windows.Forms.TextBox()
        Me.pulse_in = New System.Windows.Forms.TextBox()
        Me.Rectifie_filtered_torque = New System.Windows.Forms.TextBox()
        Me.deg_from_mech_center = New System.Windows.Forms.TextBox()
        Me.Servo_firmware_version = New System.Windows.Forms.TextBox()
        Me.Encoder = New System.Windows.Forms.TextBox()
        Me.Current_accumulator = New System.Windows.Forms.TextBox()
        Me.Total_travel = New System.Windows.Forms.TextBox()
        Me.Total_hour = New System.Windows.Forms.TextBox()
        Me.Peak_torque = New System.Windows.Forms.TextBox()
        Me.checksum = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Timer12 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.HScrollBar5 = New System.Windows.Forms.HScrollBar()
        Me.Button10 = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.SAVE = New System.Windows.Forms.Button()
        Me.Connect = New System.Windows.Forms.Button()
        Me.OPEN = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.connected = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer13 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.HScrollBar4 = New System.Windows.Forms.HScrollBar()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Setting2 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.HScrollBar3 = New System.Windows.Forms.HScrollBar()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.HScrollBar2 = New System.Windows.Forms.HScrollBar()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.SuspendLayout()
        '
        'Manual
        '
        Me.Manual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Manual.LargeChange = 50
        Me.Manual.Location = New System.Drawing.Point(39, 69)
        Me.Manual.Maximum = 2174
        Me.Manual.Minimum = 885
        Me.Manual.Name = "Manual"
        Me.Manual.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Manual.Size = New System.Drawing.Size(255, 20)
        Me.Manual.TabIndex = 1
        Me.Manual.TabStop = True
        Me.Manual.Value = 1500
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Location = New System.Drawing.Point(30, 106)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(44, 22)
        Me.Button1.TabIndex = 2
        Me.Button1.Tag = ""
        Me.Button1.Text = "900"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Location = New System.Drawing.Point(143, 106)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(44, 22)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "1500"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Location = New System.Drawing.Point(259, 106)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(44, 22)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "2100"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.Location = New System.Drawing.Point(200, 106)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(44, 22)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "1800"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.Location = New System.Drawing.Point(88, 106)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(44, 22)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "1200"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox1.Controls.Add(Me.Manual)
        Me.GroupBox1.Controls.Add(Me.TrackBar2)
        Me.GroupBox1.Controls.Add(Me.TrackBar1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.US)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(8, 188)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 133)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Manual"
        Me.GroupBox1.UseCompatibleTextRendering = True
        '
        'TrackBar2
        '
        Me.TrackBar2.LargeChange = 1
        Me.TrackBar2.Location = New System.Drawing.Point(189, 47)
        Me.TrackBar2.Maximum = 2100
        Me.TrackBar2.Minimum = 1600
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(114, 45)
        Me.TrackBar2.TabIndex = 13
        Me.TrackBar2.Value = 2100
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Location = New System.Drawing.Point(30, 47)
        Me.TrackBar1.Maximum = 1400
        Me.TrackBar1.Minimum = 900
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(114, 45)
        Me.TrackBar1.TabIndex = 12
        Me.TrackBar1.Value = 900
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("굴림", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label4.Location = New System.Drawing.Point(62, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 37)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "1500"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'US
        '
        Me.US.BackColor = System.Drawing.SystemColors.MenuBar
        Me.US.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.US.ForeColor = System.Drawing.SystemColors.MenuText
        Me.US.Location = New System.Drawing.Point(196, 23)
        Me.US.Name = "US"
        Me.US.Size = New System.Drawing.Size(26, 25)
        Me.US.TabIndex = 8
        Me.US.Text = "us"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox2.Controls.Add(Me.START)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Step1)
        Me.GroupBox2.Controls.Add(Me.Sweep)
        Me.GroupBox2.Controls.Add(Me.HScrollBar1)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(8, 325)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(328, 80)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Auto"
        Me.GroupBox2.UseCompatibleTextRendering = True
        '
        'START
        '
        Me.START.Appearance = System.Windows.Forms.Appearance.Button
        Me.START.BackColor = System.Drawing.Color.Transparent
        Me.START.Location = New System.Drawing.Point(10, 50)
        Me.START.Name = "START"
        Me.START.Size = New System.Drawing.Size(67, 20)
        Me.START.TabIndex = 74
        Me.START.Text = "START"
        Me.START.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.START.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(274, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Slow"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(87, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Fast"
        '
        'Step1
        '
        Me.Step1.AutoSize = True
        Me.Step1.Location = New System.Drawing.Point(106, 19)
        Me.Step1.Name = "Step1"
        Me.Step1.Size = New System.Drawing.Size(48, 16)
        Me.Step1.TabIndex = 6
        Me.Step1.Text = "Step"
        Me.Step1.UseVisualStyleBackColor = True
        '
        'Sweep
        '
        Me.Sweep.AutoSize = True
        Me.Sweep.Checked = True
        Me.Sweep.Location = New System.Drawing.Point(19, 19)
        Me.Sweep.Name = "Sweep"
        Me.Sweep.Size = New System.Drawing.Size(62, 16)
        Me.Sweep.TabIndex = 5
        Me.Sweep.TabStop = True
        Me.Sweep.Text = "Sweep"
        Me.Sweep.UseVisualStyleBackColor = True
        '
        'HScrollBar1
        '
        Me.HScrollBar1.AllowDrop = True
        Me.HScrollBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HScrollBar1.Location = New System.Drawing.Point(89, 53)
        Me.HScrollBar1.Maximum = 2000
        Me.HScrollBar1.Minimum = 500
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(214, 20)
        Me.HScrollBar1.SmallChange = 10
        Me.HScrollBar1.TabIndex = 1
        Me.HScrollBar1.TabStop = True
        Me.HScrollBar1.Value = 1250
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox3.Controls.Add(Me.TextBox15)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.FS_Start)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(8, 462)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(327, 71)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fail Safe Test"
        Me.GroupBox3.UseCompatibleTextRendering = True
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(106, 46)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(201, 21)
        Me.TextBox15.TabIndex = 118
        Me.TextBox15.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("굴림", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(149, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 37)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "0"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(21, 46)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 22)
        Me.CheckBox1.TabIndex = 78
        Me.CheckBox1.Text = "FS-Position"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'FS_Start
        '
        Me.FS_Start.Appearance = System.Windows.Forms.Appearance.Button
        Me.FS_Start.BackColor = System.Drawing.Color.Transparent
        Me.FS_Start.Location = New System.Drawing.Point(30, 19)
        Me.FS_Start.Name = "FS_Start"
        Me.FS_Start.Size = New System.Drawing.Size(61, 22)
        Me.FS_Start.TabIndex = 75
        Me.FS_Start.Text = "FS_Start"
        Me.FS_Start.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 120
        '
        'Timer4
        '
        Me.Timer4.Interval = 500
        '
        'Timer5
        '
        Me.Timer5.Interval = 1
        '
        'Timer6
        '
        Me.Timer6.Interval = 10
        '
        'Timer7
        '
        Me.Timer7.Interval = 300
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 29)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton1.TabIndex = 71
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "20%"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(76, 29)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton2.TabIndex = 72
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "40%"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(145, 29)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton3.TabIndex = 73
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "60%"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(202, 29)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton4.TabIndex = 74
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "80%"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(258, 29)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(51, 16)
        Me.RadioButton5.TabIndex = 75
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "100%"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.Controls.Add(Me.RadioButton5)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Controls.Add(Me.RadioButton4)
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(341, 537)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(319, 58)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Soft Start "
        Me.GroupBox4.UseCompatibleTextRendering = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'Timer8
        '
        Me.Timer8.Interval = 40
        '
        'Fail_Safe
        '
        Me.Fail_Safe.Appearance = System.Windows.Forms.Appearance.Button
        Me.Fail_Safe.BackColor = System.Drawing.SystemColors.Info
        Me.Fail_Safe.Location = New System.Drawing.Point(67, 187)
        Me.Fail_Safe.Name = "Fail_Safe"
        Me.Fail_Safe.Size = New System.Drawing.Size(70, 31)
        Me.Fail_Safe.TabIndex = 74
        Me.Fail_Safe.Text = "Fail_Safe"
        Me.Fail_Safe.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Info
        Me.Button6.Enabled = False
        Me.Button6.Location = New System.Drawing.Point(23, 13)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(133, 39)
        Me.Button6.TabIndex = 79
        Me.Button6.Text = "Write All"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.SystemColors.Info
        Me.Button11.Enabled = False
        Me.Button11.Location = New System.Drawing.Point(167, 13)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(129, 39)
        Me.Button11.TabIndex = 82
        Me.Button11.Text = "Read Servo"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Direction
        '
        Me.Direction.Appearance = System.Windows.Forms.Appearance.Button
        Me.Direction.BackColor = System.Drawing.SystemColors.Info
        Me.Direction.Checked = True
        Me.Direction.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Direction.Location = New System.Drawing.Point(151, 187)
        Me.Direction.Name = "Direction"
        Me.Direction.Size = New System.Drawing.Size(77, 31)
        Me.Direction.TabIndex = 83
        Me.Direction.Tag = ""
        Me.Direction.Text = "CW"
        Me.Direction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Direction.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox2.Location = New System.Drawing.Point(89, 114)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(66, 22)
        Me.CheckBox2.TabIndex = 84
        Me.CheckBox2.Text = "Nomal"
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox5.Controls.Add(Me.RadioButton11)
        Me.GroupBox5.Controls.Add(Me.RadioButton12)
        Me.GroupBox5.Controls.Add(Me.RadioButton13)
        Me.GroupBox5.Controls.Add(Me.RadioButton14)
        Me.GroupBox5.Controls.Add(Me.RadioButton15)
        Me.GroupBox5.Controls.Add(Me.RadioButton6)
        Me.GroupBox5.Controls.Add(Me.RadioButton7)
        Me.GroupBox5.Controls.Add(Me.RadioButton8)
        Me.GroupBox5.Controls.Add(Me.RadioButton9)
        Me.GroupBox5.Controls.Add(Me.RadioButton10)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.Location = New System.Drawing.Point(342, 240)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(319, 70)
        Me.GroupBox5.TabIndex = 85
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Speed"
        Me.GroupBox5.UseCompatibleTextRendering = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(12, 45)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton11.TabIndex = 76
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "60%"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(63, 45)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton12.TabIndex = 80
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "70%"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(120, 45)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton13.TabIndex = 77
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "80%"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(171, 45)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton14.TabIndex = 79
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "90%"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(222, 45)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(51, 16)
        Me.RadioButton15.TabIndex = 78
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "100%"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(12, 21)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton6.TabIndex = 71
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "10%"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(63, 22)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton7.TabIndex = 75
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "20%"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(120, 22)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton8.TabIndex = 72
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "30%"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(171, 22)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton9.TabIndex = 74
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "40%"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(222, 22)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(45, 16)
        Me.RadioButton10.TabIndex = 73
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "50%"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(101, 8)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(35, 22)
        Me.CheckBox3.TabIndex = 86
        Me.CheckBox3.Text = "Left"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(101, 52)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(52, 22)
        Me.CheckBox4.TabIndex = 87
        Me.CheckBox4.Text = "Center"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(101, 80)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(43, 22)
        Me.CheckBox5.TabIndex = 88
        Me.CheckBox5.Text = "Right"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox6.Controls.Add(Me.Button13)
        Me.GroupBox6.Controls.Add(Me.Button12)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Button9)
        Me.GroupBox6.Controls.Add(Me.Setting)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.EPA)
        Me.GroupBox6.Enabled = False
        Me.GroupBox6.Location = New System.Drawing.Point(71, 66)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(319, 109)
        Me.GroupBox6.TabIndex = 89
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "EPA"
        Me.GroupBox6.UseCompatibleTextRendering = True
        '
        'Button13
        '
        Me.Button13.Enabled = False
        Me.Button13.Location = New System.Drawing.Point(264, 80)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(49, 22)
        Me.Button13.TabIndex = 111
        Me.Button13.Text = "SKIP"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button12.Enabled = False
        Me.Button12.Location = New System.Drawing.Point(201, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(83, 22)
        Me.Button12.TabIndex = 110
        Me.Button12.Text = "EPA_Reset"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("굴림", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(119, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 16)
        Me.Label17.TabIndex = 109
        Me.Label17.Text = "CENTER"
        '
        'Button9
        '
        Me.Button9.Enabled = False
        Me.Button9.Location = New System.Drawing.Point(212, 80)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(49, 22)
        Me.Button9.TabIndex = 108
        Me.Button9.Text = "OK"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Setting
        '
        Me.Setting.AutoSize = True
        Me.Setting.Location = New System.Drawing.Point(23, 85)
        Me.Setting.Name = "Setting"
        Me.Setting.Size = New System.Drawing.Size(62, 16)
        Me.Setting.TabIndex = 107
        Me.Setting.Text = "Setting"
        Me.Setting.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(131, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 13)
        Me.Label16.TabIndex = 106
        Me.Label16.Text = "CENTER"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label15.Location = New System.Drawing.Point(245, 57)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 105
        Me.Label15.Text = "RIGHT"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label14.Location = New System.Drawing.Point(29, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 104
        Me.Label14.Text = "LEFT"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EPA
        '
        Me.EPA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EPA.Enabled = False
        Me.EPA.LargeChange = 50
        Me.EPA.Location = New System.Drawing.Point(32, 28)
        Me.EPA.Maximum = 2149
        Me.EPA.Minimum = 900
        Me.EPA.Name = "EPA"
        Me.EPA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EPA.Size = New System.Drawing.Size(255, 20)
        Me.EPA.TabIndex = 89
        Me.EPA.TabStop = True
        Me.EPA.Value = 1500
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox7.Controls.Add(Me.RadioButton16)
        Me.GroupBox7.Controls.Add(Me.RadioButton17)
        Me.GroupBox7.Controls.Add(Me.RadioButton18)
        Me.GroupBox7.Controls.Add(Me.RadioButton19)
        Me.GroupBox7.Controls.Add(Me.RadioButton20)
        Me.GroupBox7.Enabled = False
        Me.GroupBox7.Location = New System.Drawing.Point(341, 475)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(319, 58)
        Me.GroupBox7.TabIndex = 90
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Dead Band Width(Resolution)"
        Me.GroupBox7.UseCompatibleTextRendering = True
        '
        'RadioButton16
        '
        Me.RadioButton16.Location = New System.Drawing.Point(12, 29)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton16.TabIndex = 71
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "1"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.Location = New System.Drawing.Point(254, 29)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton17.TabIndex = 75
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "5"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.Location = New System.Drawing.Point(76, 29)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton18.TabIndex = 72
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "2"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.Location = New System.Drawing.Point(202, 29)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton19.TabIndex = 74
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "4"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.Location = New System.Drawing.Point(145, 29)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(29, 16)
        Me.RadioButton20.TabIndex = 73
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Text = "3"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox8.Controls.Add(Me.RadioButton23)
        Me.GroupBox8.Controls.Add(Me.RadioButton24)
        Me.GroupBox8.Enabled = False
        Me.GroupBox8.Location = New System.Drawing.Point(342, 190)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(319, 46)
        Me.GroupBox8.TabIndex = 92
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Turn Direction"
        Me.GroupBox8.UseCompatibleTextRendering = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Checked = True
        Me.RadioButton23.Location = New System.Drawing.Point(34, 19)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton23.TabIndex = 84
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Text = "CW"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Location = New System.Drawing.Point(165, 19)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(51, 16)
        Me.RadioButton24.TabIndex = 85
        Me.RadioButton24.Text = "CCW"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(551, 202)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(115, 318)
        Me.RichTextBox1.TabIndex = 71
        Me.RichTextBox1.Text = ""
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(420, 10)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(100, 228)
        Me.RichTextBox2.TabIndex = 73
        Me.RichTextBox2.Text = ""
        '
        'TextBox4
        '
        Me.TextBox4.AccessibleName = ""
        Me.TextBox4.Location = New System.Drawing.Point(580, 35)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(77, 21)
        Me.TextBox4.TabIndex = 80
        Me.TextBox4.Tag = "Input volts"
        Me.TextBox4.Text = "10"
        '
        'Inputvolts1
        '
        Me.Inputvolts1.AccessibleName = ""
        Me.Inputvolts1.Location = New System.Drawing.Point(6, 8)
        Me.Inputvolts1.Name = "Inputvolts1"
        Me.Inputvolts1.Size = New System.Drawing.Size(77, 21)
        Me.Inputvolts1.TabIndex = 13
        Me.Inputvolts1.Tag = "Input volts"
        '
        'Inputvolts2
        '
        Me.Inputvolts2.Location = New System.Drawing.Point(6, 35)
        Me.Inputvolts2.Name = "Inputvolts2"
        Me.Inputvolts2.Size = New System.Drawing.Size(77, 21)
        Me.Inputvolts2.TabIndex = 14
        '
        'current1
        '
        Me.current1.Location = New System.Drawing.Point(6, 62)
        Me.current1.Name = "current1"
        Me.current1.Size = New System.Drawing.Size(77, 21)
        Me.current1.TabIndex = 15
        '
        'current2
        '
        Me.current2.Location = New System.Drawing.Point(6, 89)
        Me.current2.Name = "current2"
        Me.current2.Size = New System.Drawing.Size(77, 21)
        Me.current2.TabIndex = 16
        '
        'deg_from_neutral1
        '
        Me.deg_from_neutral1.Location = New System.Drawing.Point(6, 116)
        Me.deg_from_neutral1.Name = "deg_from_neutral1"
        Me.deg_from_neutral1.Size = New System.Drawing.Size(77, 21)
        Me.deg_from_neutral1.TabIndex = 17
        '
        'deg_from_neutral2
        '
        Me.deg_from_neutral2.Location = New System.Drawing.Point(6, 143)
        Me.deg_from_neutral2.Name = "deg_from_neutral2"
        Me.deg_from_neutral2.Size = New System.Drawing.Size(77, 21)
        Me.deg_from_neutral2.TabIndex = 18
        '
        'motorvolts1
        '
        Me.motorvolts1.Location = New System.Drawing.Point(6, 170)
        Me.motorvolts1.Name = "motorvolts1"
        Me.motorvolts1.Size = New System.Drawing.Size(77, 21)
        Me.motorvolts1.TabIndex = 19
        '
        'motorvolts2
        '
        Me.motorvolts2.Location = New System.Drawing.Point(6, 197)
        Me.motorvolts2.Name = "motorvolts2"
        Me.motorvolts2.Size = New System.Drawing.Size(77, 21)
        Me.motorvolts2.TabIndex = 20
        '
        'pulse_in1
        '
        Me.pulse_in1.Location = New System.Drawing.Point(6, 224)
        Me.pulse_in1.Name = "pulse_in1"
        Me.pulse_in1.Size = New System.Drawing.Size(77, 21)
        Me.pulse_in1.TabIndex = 21
        '
        'pulse_in2
        '
        Me.pulse_in2.Location = New System.Drawing.Point(6, 251)
        Me.pulse_in2.Name = "pulse_in2"
        Me.pulse_in2.Size = New System.Drawing.Size(77, 21)
        Me.pulse_in2.TabIndex = 22
        '
        'Rectifie_filtered_torque1
        '
        Me.Rectifie_filtered_torque1.Location = New System.Drawing.Point(6, 278)
        Me.Rectifie_filtered_torque1.Name = "Rectifie_filtered_torque1"
        Me.Rectifie_filtered_torque1.Size = New System.Drawing.Size(77, 21)
        Me.Rectifie_filtered_torque1.TabIndex = 23
        Me.Rectifie_filtered_torque1.Tag = ""
        '
        'Rectifie_filtered_torque2
        '
        Me.Rectifie_filtered_torque2.Location = New System.Drawing.Point(6, 305)
        Me.Rectifie_filtered_torque2.Name = "Rectifie_filtered_torque2"
        Me.Rectifie_filtered_torque2.Size = New System.Drawing.Size(77, 21)
        Me.Rectifie_filtered_torque2.TabIndex = 24
        '
        'deg_from_mech_center1
        '
        Me.deg_from_mech_center1.Location = New System.Drawing.Point(6, 332)
        Me.deg_from_mech_center1.Name = "deg_from_mech_center1"
        Me.deg_from_mech_center1.Size = New System.Drawing.Size(77, 21)
        Me.deg_from_mech_center1.TabIndex = 25
        '
        'deg_from_mech_center2
        '
        Me.deg_from_mech_center2.Location = New System.Drawing.Point(6, 359)
        Me.deg_from_mech_center2.Name = "deg_from_mech_center2"
        Me.deg_from_mech_center2.Size = New System.Drawing.Size(77, 21)
        Me.deg_from_mech_center2.TabIndex = 26
        '
        'Servo_firmware_version1
        '
        Me.Servo_firmware_version1.Location = New System.Drawing.Point(6, 386)
        Me.Servo_firmware_version1.Name = "Servo_firmware_version1"
        Me.Servo_firmware_version1.Size = New System.Drawing.Size(77, 21)
        Me.Servo_firmware_version1.TabIndex = 27
        '
        'Servo_firmware_version2
        '
        Me.Servo_firmware_version2.Location = New System.Drawing.Point(6, 413)
        Me.Servo_firmware_version2.Name = "Servo_firmware_version2"
        Me.Servo_firmware_version2.Size = New System.Drawing.Size(77, 21)
        Me.Servo_firmware_version2.TabIndex = 28
        '
        'Encoder1
        '
        Me.Encoder1.Location = New System.Drawing.Point(6, 440)
        Me.Encoder1.Name = "Encoder1"
        Me.Encoder1.Size = New System.Drawing.Size(77, 21)
        Me.Encoder1.TabIndex = 29
        '
        'Encoder2
        '
        Me.Encoder2.Location = New System.Drawing.Point(6, 467)
        Me.Encoder2.Name = "Encoder2"
        Me.Encoder2.Size = New System.Drawing.Size(77, 21)
        Me.Encoder2.TabIndex = 30
        '
        'Current_accumulator1
        '
        Me.Current_accumulator1.Location = New System.Drawing.Point(6, 494)
        Me.Current_accumulator1.Name = "Current_accumulator1"
        Me.Current_accumulator1.Size = New System.Drawing.Size(77, 21)
        Me.Current_accumulator1.TabIndex = 31
        '
        'Current_accumulator2
        '
        Me.Current_accumulator2.Location = New System.Drawing.Point(164, 8)
        Me.Current_accumulator2.Name = "Current_accumulator2"
        Me.Current_accumulator2.Size = New System.Drawing.Size(77, 21)
        Me.Current_accumulator2.TabIndex = 32
        '
        'Current_accumulator3
        '
        Me.Current_accumulator3.Location = New System.Drawing.Point(164, 35)
        Me.Current_accumulator3.Name = "Current_accumulator3"
        Me.Current_accumulator3.Size = New System.Drawing.Size(77, 21)
        Me.Current_accumulator3.TabIndex = 33
        '
        'Current_accumulator4
        '
        Me.Current_accumulator4.Location = New System.Drawing.Point(164, 62)
        Me.Current_accumulator4.Name = "Current_accumulator4"
        Me.Current_accumulator4.Size = New System.Drawing.Size(77, 21)
        Me.Current_accumulator4.TabIndex = 34
        '
        'Total_travel1
        '
        Me.Total_travel1.Location = New System.Drawing.Point(164, 89)
        Me.Total_travel1.Name = "Total_travel1"
        Me.Total_travel1.Size = New System.Drawing.Size(77, 21)
        Me.Total_travel1.TabIndex = 35
        '
        'Total_travel2
        '
        Me.Total_travel2.Location = New System.Drawing.Point(164, 116)
        Me.Total_travel2.Name = "Total_travel2"
        Me.Total_travel2.Size = New System.Drawing.Size(77, 21)
        Me.Total_travel2.TabIndex = 36
        '
        'Total_travel3
        '
        Me.Total_travel3.Location = New System.Drawing.Point(164, 143)
        Me.Total_travel3.Name = "Total_travel3"
        Me.Total_travel3.Size = New System.Drawing.Size(77, 21)
        Me.Total_travel3.TabIndex = 37
        '
        'Total_travel4
        '
        Me.Total_travel4.Location = New System.Drawing.Point(164, 170)
        Me.Total_travel4.Name = "Total_travel4"
        Me.Total_travel4.Size = New System.Drawing.Size(77, 21)
        Me.Total_travel4.TabIndex = 38
        '
        'Total_hour1
        '
        Me.Total_hour1.Location = New System.Drawing.Point(164, 197)
        Me.Total_hour1.Name = "Total_hour1"
        Me.Total_hour1.Size = New System.Drawing.Size(77, 21)
        Me.Total_hour1.TabIndex = 39
        '
        'Total_hour2
        '
        Me.Total_hour2.Location = New System.Drawing.Point(164, 224)
        Me.Total_hour2.Name = "Total_hour2"
        Me.Total_hour2.Size = New System.Drawing.Size(77, 21)
        Me.Total_hour2.TabIndex = 40
        '
        'Total_hour3
        '
        Me.Total_hour3.Location = New System.Drawing.Point(164, 251)
        Me.Total_hour3.Name = "Total_hour3"
        Me.Total_hour3.Size = New System.Drawing.Size(77, 21)
        Me.Total_hour3.TabIndex = 41
        '
        'Total_hour4
        '
        Me.Total_hour4.Location = New System.Drawing.Point(164, 278)
        Me.Total_hour4.Name = "Total_hour4"
        Me.Total_hour4.Size = New System.Drawing.Size(77, 21)
        Me.Total_hour4.TabIndex = 42
        '
        'Peak_torque1
        '
        Me.Peak_torque1.Location = New System.Drawing.Point(164, 305)
        Me.Peak_torque1.Name = "Peak_torque1"
        Me.Peak_torque1.Size = New System.Drawing.Size(77, 21)
        Me.Peak_torque1.TabIndex = 43
        '
        'Peak_torque2
        '
        Me.Peak_torque2.Location = New System.Drawing.Point(164, 332)
        Me.Peak_torque2.Name = "Peak_torque2"
        Me.Peak_torque2.Size = New System.Drawing.Size(77, 21)
        Me.Peak_torque2.TabIndex = 44
        '
        'status
        '
        Me.status.Location = New System.Drawing.Point(164, 359)
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(77, 21)
        Me.status.TabIndex = 45
        '
        'settings_from_servo1
        '
        Me.settings_from_servo1.Location = New System.Drawing.Point(164, 386)
        Me.settings_from_servo1.Name = "settings_from_servo1"
        Me.settings_from_servo1.Size = New System.Drawing.Size(77, 21)
        Me.settings_from_servo1.TabIndex = 46
        '
        'settings_from_servo2
        '
        Me.settings_from_servo2.Location = New System.Drawing.Point(164, 413)
        Me.settings_from_servo2.Name = "settings_from_servo2"
        Me.settings_from_servo2.Size = New System.Drawing.Size(77, 21)
        Me.settings_from_servo2.TabIndex = 47
        '
        'settings_from_servo3
        '
        Me.settings_from_servo3.Location = New System.Drawing.Point(164, 440)
        Me.settings_from_servo3.Name = "settings_from_servo3"
        Me.settings_from_servo3.Size = New System.Drawing.Size(77, 21)
        Me.settings_from_servo3.TabIndex = 48
        '
        'checksum1
        '
        Me.checksum1.Location = New System.Drawing.Point(164, 467)
        Me.checksum1.Name = "checksum1"
        Me.checksum1.Size = New System.Drawing.Size(77, 21)
        Me.checksum1.TabIndex = 49
        '
        'checksum2
        '
        Me.checksum2.Location = New System.Drawing.Point(164, 494)
        Me.checksum2.Name = "checksum2"
        Me.checksum2.Size = New System.Drawing.Size(77, 21)
        Me.checksum2.TabIndex = 50
        '
        'motorvolts
        '
        Me.motorvolts.Location = New System.Drawing.Point(89, 183)
        Me.motorvolts.Name = "motorvolts"
        Me.motorvolts.Size = New System.Drawing.Size(77, 21)
        Me.motorvolts.TabIndex = 60
        '
        'pulse_in
        '
        Me.pulse_in.Location = New System.Drawing.Point(89, 233)
        Me.pulse_in.Name = "pulse_in"
        Me.pulse_in.Size = New System.Drawing.Size(77, 21)
        Me.pulse_in.TabIndex = 61
        '
        'Rectifie_filtered_torque
        '
        Me.Rectifie_filtered_torque.Location = New System.Drawing.Point(89, 288)
        Me.Rectifie_filtered_torque.Name = "Rectifie_filtered_torque"
        Me.Rectifie_filtered_torque.Size = New System.Drawing.Size(77, 21)
        Me.Rectifie_filtered_torque.TabIndex = 62
        '
        'deg_from_mech_center
        '
        Me.deg_from_mech_center.Location = New System.Drawing.Point(89, 347)
        Me.deg_from_mech_center.Name = "deg_from_mech_center"
        Me.deg_from_mech_center.Size = New System.Drawing.Size(77, 21)
        Me.deg_from_mech_center.TabIndex = 63
        '
        'Servo_firmware_version
        '
        Me.Servo_firmware_version.Location = New System.Drawing.Point(89, 399)
        Me.Servo_firmware_version.Name = "Servo_firmware_version"
        Me.Servo_firmware_version.Size = New System.Drawing.Size(77, 21)
        Me.Servo_firmware_version.TabIndex = 64
        '
        'Encoder
        '
        Me.Encoder.Location = New System.Drawing.Point(89, 446)
        Me.Encoder.Name = "Encoder"
        Me.Encoder.Size = New System.Drawing.Size(77, 21)
        Me.Encoder.TabIndex = 65
        '
        'Current_accumulator
        '
        Me.Current_accumulator.AccessibleName = ""
        Me.Current_accumulator.Location = New System.Drawing.Point(318, 42)
        Me.Current_accumulator.Name = "Current_accumulator"
        Me.Current_accumulator.Size = New System.Drawing.Size(77, 21)
        Me.Current_accumulator.TabIndex = 66
        Me.Current_accumulator.Tag = "Input volts"
        '
        'Total_travel
        '
        Me.Total_travel.Location = New System.Drawing.Point(318, 136)
        Me.Total_travel.Name = "Total_travel"
        Me.Total_travel.Size = New System.Drawing.Size(77, 21)
        Me.Total_travel.TabIndex = 67
        '
        'Total_hour
        '
        Me.Total_hour.Location = New System.Drawing.Point(318, 243)
        Me.Total_hour.Name = "Total_hour"
        Me.Total_hour.Size = New System.Drawing.Size(77, 21)
        Me.Total_hour.TabIndex = 68
        '
        'Peak_torque
        '
        Me.Peak_torque.Location = New System.Drawing.Point(318, 277)
        Me.Peak_torque.Name = "Peak_torque"
        Me.Peak_torque.Size = New System.Drawing.Size(77, 21)
        Me.Peak_torque.TabIndex = 69
        '
        'checksum
        '
        Me.checksum.Location = New System.Drawing.Point(318, 486)
        Me.checksum.Name = "checksum"
        Me.checksum.Size = New System.Drawing.Size(77, 21)
        Me.checksum.TabIndex = 70
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(56, 229)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(471, 38)
        Me.TextBox2.TabIndex = 53
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(176, 396)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(471, 34)
        Me.TextBox3.TabIndex = 54
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(151, 284)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(471, 92)
        Me.TextBox1.TabIndex = 51
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(6, 88)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(43, 21)
        Me.TextBox6.TabIndex = 104
        Me.TextBox6.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(366, 428)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(77, 21)
        Me.TextBox7.TabIndex = 106
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(293, 332)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(252, 21)
        Me.TextBox8.TabIndex = 108
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(411, 275)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(99, 38)
        Me.Button14.TabIndex = 109
        Me.Button14.Text = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Timer12
        '
        Me.Timer12.Interval = 300
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(41, 292)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(77, 21)
        Me.TextBox9.TabIndex = 110
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(41, 319)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(77, 21)
        Me.TextBox10.TabIndex = 111
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(41, 346)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(77, 21)
        Me.TextBox11.TabIndex = 113
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(41, 373)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(77, 21)
        Me.TextBox12.TabIndex = 112
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(41, 400)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(77, 21)
        Me.TextBox13.TabIndex = 115
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(41, 425)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(77, 21)
        Me.TextBox14.TabIndex = 114
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox9.Controls.Add(Me.Button6)
        Me.GroupBox9.Controls.Add(Me.Button11)
        Me.GroupBox9.Enabled = False
        Me.GroupBox9.Location = New System.Drawing.Point(8, 537)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(328, 58)
        Me.GroupBox9.TabIndex = 116
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.UseCompatibleTextRendering = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(686, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(730, 589)
        Me.TabControl1.TabIndex = 117
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TextBox21)
        Me.TabPage1.Controls.Add(Me.HScrollBar5)
        Me.TabPage1.Controls.Add(Me.Inputvolts1)
        Me.TabPage1.Controls.Add(Me.Button10)
        Me.TabPage1.Controls.Add(Me.Inputvolts2)
        Me.TabPage1.Controls.Add(Me.current1)
        Me.TabPage1.Controls.Add(Me.current2)
        Me.TabPage1.Controls.Add(Me.deg_from_neutral1)
        Me.TabPage1.Controls.Add(Me.deg_from_neutral2)
        Me.TabPage1.Controls.Add(Me.motorvolts1)
        Me.TabPage1.Controls.Add(Me.Button14)
        Me.TabPage1.Controls.Add(Me.motorvolts2)
        Me.TabPage1.Controls.Add(Me.pulse_in1)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.pulse_in2)
        Me.TabPage1.Controls.Add(Me.Rectifie_filtered_torque1)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.Rectifie_filtered_torque2)
        Me.TabPage1.Controls.Add(Me.deg_from_mech_center1)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.deg_from_mech_center2)
        Me.TabPage1.Controls.Add(Me.Servo_firmware_version1)
        Me.TabPage1.Controls.Add(Me.Servo_firmware_version2)
        Me.TabPage1.Controls.Add(Me.Encoder1)
        Me.TabPage1.Controls.Add(Me.Encoder2)
        Me.TabPage1.Controls.Add(Me.CheckBox5)
        Me.TabPage1.Controls.Add(Me.Current_accumulator1)
        Me.TabPage1.Controls.Add(Me.Current_accumulator2)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.Current_accumulator3)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.Current_accumulator4)
        Me.TabPage1.Controls.Add(Me.Total_travel1)
        Me.TabPage1.Controls.Add(Me.Total_travel2)
        Me.TabPage1.Controls.Add(Me.Total_travel3)
        Me.TabPage1.Controls.Add(Me.RichTextBox2)
        Me.TabPage1.Controls.Add(Me.Total_travel4)
        Me.TabPage1.Controls.Add(Me.RichTextBox1)
        Me.TabPage1.Controls.Add(Me.Total_hour1)
        Me.TabPage1.Controls.Add(Me.Total_hour2)
        Me.TabPage1.Controls.Add(Me.checksum)
        Me.TabPage1.Controls.Add(Me.Total_hour3)
        Me.TabPage1.Controls.Add(Me.Peak_torque)
        Me.TabPage1.Controls.Add(Me.Total_hour4)
        Me.TabPage1.Controls.Add(Me.Total_hour)
        Me.TabPage1.Controls.Add(Me.Peak_torque1)
        Me.TabPage1.Controls.Add(Me.Total_travel)
        Me.TabPage1.Controls.Add(Me.Peak_torque2)
        Me.TabPage1.Controls.Add(Me.Current_accumulator)
        Me.TabPage1.Controls.Add(Me.status)
        Me.TabPage1.Controls.Add(Me.settings_from_servo1)
        Me.TabPage1.Controls.Add(Me.settings_from_servo2)
        Me.TabPage1.Controls.Add(Me.settings_from_servo3)
        Me.TabPage1.Controls.Add(Me.checksum1)
        Me.TabPage1.Controls.Add(Me.checksum2)
        Me.TabPage1.Controls.Add(Me.motorvolts)
        Me.TabPage1.Controls.Add(Me.pulse_in)
        Me.TabPage1.Controls.Add(Me.Rectifie_filtered_torque)
        Me.TabPage1.Controls.Add(Me.Encoder)
        Me.TabPage1.Controls.Add(Me.deg_from_mech_center)
        Me.TabPage1.Controls.Add(Me.Servo_firmware_version)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(722, 563)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(283, 420)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(77, 21)
        Me.TextBox21.TabIndex = 152
        '
        'HScrollBar5
        '
        Me.HScrollBar5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HScrollBar5.LargeChange = 5
        Me.HScrollBar5.Location = New System.Drawing.Point(266, 378)
        Me.HScrollBar5.Maximum = 219
        Me.HScrollBar5.Minimum = 50
        Me.HScrollBar5.Name = "HScrollBar5"
        Me.HScrollBar5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HScrollBar5.Size = New System.Drawing.Size(204, 20)
        Me.HScrollBar5.TabIndex = 151
        Me.HScrollBar5.TabStop = True
        Me.HScrollBar5.Value = 110
        '
        'Button10
        '
        Me.Button10.Appearance = System.Windows.Forms.Appearance.Button
        Me.Button10.BackColor = System.Drawing.Color.Transparent
        Me.Button10.Enabled = False
        Me.Button10.Location = New System.Drawing.Point(283, 80)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(99, 38)
        Me.Button10.TabIndex = 107
        Me.Button10.Tag = ""
        Me.Button10.Text = "Start" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Window"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button10.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Fail_Safe)
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.Direction)
        Me.TabPage2.Controls.Add(Me.TextBox17)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Controls.Add(Me.TextBox16)
        Me.TabPage2.Controls.Add(Me.TextBox3)
        Me.TabPage2.Controls.Add(Me.TextBox13)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.TextBox9)
        Me.TabPage2.Controls.Add(Me.TextBox14)
        Me.TabPage2.Controls.Add(Me.TextBox10)
        Me.TabPage2.Controls.Add(Me.TextBox12)
        Me.TabPage2.Controls.Add(Me.TextBox11)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(722, 563)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(531, 86)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(49, 22)
        Me.Button7.TabIndex = 112
        Me.Button7.Text = "SKIP"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TextBox17
        '
        Me.TextBox17.Enabled = False
        Me.TextBox17.Location = New System.Drawing.Point(436, 121)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(77, 21)
        Me.TextBox17.TabIndex = 143
        '
        'TextBox16
        '
        Me.TextBox16.Enabled = False
        Me.TextBox16.Location = New System.Drawing.Point(436, 89)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(77, 21)
        Me.TextBox16.TabIndex = 142
        '
        'SAVE
        '
        Me.SAVE.BackColor = System.Drawing.Color.Transparent
        Me.SAVE.Enabled = False
        Me.SAVE.Location = New System.Drawing.Point(53, 78)
        Me.SAVE.Name = "SAVE"
        Me.SAVE.Size = New System.Drawing.Size(99, 38)
        Me.SAVE.TabIndex = 12
        Me.SAVE.Text = "SAVE"
        Me.SAVE.UseVisualStyleBackColor = False
        '
        'Connect
        '
        Me.Connect.BackColor = System.Drawing.Color.Transparent
        Me.Connect.Location = New System.Drawing.Point(53, 29)
        Me.Connect.Name = "Connect"
        Me.Connect.Size = New System.Drawing.Size(214, 38)
        Me.Connect.TabIndex = 52
        Me.Connect.Text = "Connect"
        Me.Connect.UseVisualStyleBackColor = False
        '
        'OPEN
        '
        Me.OPEN.BackColor = System.Drawing.Color.Transparent
        Me.OPEN.Enabled = False
        Me.OPEN.Location = New System.Drawing.Point(168, 78)
        Me.OPEN.Name = "OPEN"
        Me.OPEN.Size = New System.Drawing.Size(99, 38)
        Me.OPEN.TabIndex = 55
        Me.OPEN.Text = "OPEN"
        Me.OPEN.UseVisualStyleBackColor = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(12, 46)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(26, 21)
        Me.TextBox5.TabIndex = 93
        Me.TextBox5.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(366, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "0.0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(366, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 13)
        Me.Label6.TabIndex = 96
        Me.Label6.Text = "0.0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label7.Location = New System.Drawing.Point(366, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 13)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "0.0"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("굴림", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(413, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 24)
        Me.Label10.TabIndex = 98
        Me.Label10.Text = "[V]"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("굴림", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label9.Location = New System.Drawing.Point(413, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 24)
        Me.Label9.TabIndex = 99
        Me.Label9.Text = "[%]"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("굴림", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.Location = New System.Drawing.Point(413, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 24)
        Me.Label8.TabIndex = 100
        Me.Label8.Text = "[Deg]"
        '
        'Label13
        '
        Me.Label13.AutoEllipsis = True
        Me.Label13.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label13.Location = New System.Drawing.Point(290, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 13)
        Me.Label13.TabIndex = 101
        Me.Label13.Text = "Input Volts"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label12.Location = New System.Drawing.Point(302, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 102
        Me.Label12.Text = "Torque"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label11.Location = New System.Drawing.Point(308, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 103
        Me.Label11.Text = "Angle "
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 158)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(634, 16)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 105
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Red
        Me.Panel1.Location = New System.Drawing.Point(11, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(30, 28)
        Me.Panel1.TabIndex = 139
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox10.Controls.Add(Me.RichTextBox3)
        Me.GroupBox10.Controls.Add(Me.connected)
        Me.GroupBox10.Controls.Add(Me.Panel1)
        Me.GroupBox10.Controls.Add(Me.ProgressBar1)
        Me.GroupBox10.Controls.Add(Me.TextBox6)
        Me.GroupBox10.Controls.Add(Me.Label11)
        Me.GroupBox10.Controls.Add(Me.Label12)
        Me.GroupBox10.Controls.Add(Me.Label13)
        Me.GroupBox10.Controls.Add(Me.Label8)
        Me.GroupBox10.Controls.Add(Me.Label9)
        Me.GroupBox10.Controls.Add(Me.Label10)
        Me.GroupBox10.Controls.Add(Me.Label7)
        Me.GroupBox10.Controls.Add(Me.Label6)
        Me.GroupBox10.Controls.Add(Me.Label5)
        Me.GroupBox10.Controls.Add(Me.TextBox5)
        Me.GroupBox10.Controls.Add(Me.OPEN)
        Me.GroupBox10.Controls.Add(Me.Connect)
        Me.GroupBox10.Controls.Add(Me.SAVE)
        Me.GroupBox10.Controls.Add(Me.PictureBox1)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(656, 180)
        Me.GroupBox10.TabIndex = 140
        Me.GroupBox10.TabStop = False
        '
        'RichTextBox3
        '
        Me.RichTextBox3.Location = New System.Drawing.Point(607, 112)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(37, 28)
        Me.RichTextBox3.TabIndex = 177
        Me.RichTextBox3.Text = ""
        Me.RichTextBox3.Visible = False
        '
        'connected
        '
        Me.connected.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.connected.ForeColor = System.Drawing.Color.Red
        Me.connected.Location = New System.Drawing.Point(7, 136)
        Me.connected.Name = "connected"
        Me.connected.Size = New System.Drawing.Size(291, 21)
        Me.connected.TabIndex = 141
        Me.connected.Text = "Servo is not connected"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(497, 36)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(147, 45)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 91
        Me.PictureBox1.TabStop = False
        '
        'Timer13
        '
        Me.Timer13.Enabled = True
        Me.Timer13.Interval = 1000
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox11.Controls.Add(Me.Label25)
        Me.GroupBox11.Controls.Add(Me.Label23)
        Me.GroupBox11.Controls.Add(Me.Label20)
        Me.GroupBox11.Controls.Add(Me.Label19)
        Me.GroupBox11.Controls.Add(Me.Button15)
        Me.GroupBox11.Controls.Add(Me.TextBox20)
        Me.GroupBox11.Controls.Add(Me.HScrollBar4)
        Me.GroupBox11.Controls.Add(Me.TextBox19)
        Me.GroupBox11.Controls.Add(Me.Label24)
        Me.GroupBox11.Controls.Add(Me.TextBox18)
        Me.GroupBox11.Controls.Add(Me.Setting2)
        Me.GroupBox11.Controls.Add(Me.Label22)
        Me.GroupBox11.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox11.Controls.Add(Me.HScrollBar3)
        Me.GroupBox11.Controls.Add(Me.Label18)
        Me.GroupBox11.Controls.Add(Me.Button8)
        Me.GroupBox11.Controls.Add(Me.Label21)
        Me.GroupBox11.Controls.Add(Me.HScrollBar2)
        Me.GroupBox11.Location = New System.Drawing.Point(341, 313)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(319, 156)
        Me.GroupBox11.TabIndex = 112
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "EPA"
        Me.GroupBox11.UseCompatibleTextRendering = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label25.Location = New System.Drawing.Point(222, 109)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(14, 13)
        Me.Label25.TabIndex = 150
        Me.Label25.Text = "0"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label23.Location = New System.Drawing.Point(79, 109)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(14, 13)
        Me.Label23.TabIndex = 149
        Me.Label23.Text = "0"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label20.Location = New System.Drawing.Point(169, 109)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 13)
        Me.Label20.TabIndex = 148
        Me.Label20.Text = "Max."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label19.Location = New System.Drawing.Point(33, 109)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 13)
        Me.Label19.TabIndex = 147
        Me.Label19.Text = "Min."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button15
        '
        Me.Button15.AutoSize = True
        Me.Button15.BackColor = System.Drawing.Color.Transparent
        Me.Button15.Location = New System.Drawing.Point(264, 127)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(47, 22)
        Me.Button15.TabIndex = 14
        Me.Button15.Text = "Apply"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(264, 76)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(49, 21)
        Me.TextBox20.TabIndex = 143
        '
        'HScrollBar4
        '
        Me.HScrollBar4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HScrollBar4.Enabled = False
        Me.HScrollBar4.LargeChange = 30
        Me.HScrollBar4.Location = New System.Drawing.Point(54, 77)
        Me.HScrollBar4.Maximum = 389
        Me.HScrollBar4.Name = "HScrollBar4"
        Me.HScrollBar4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HScrollBar4.Size = New System.Drawing.Size(204, 20)
        Me.HScrollBar4.TabIndex = 146
        Me.HScrollBar4.TabStop = True
        Me.HScrollBar4.Value = 180
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(264, 50)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(49, 21)
        Me.TextBox19.TabIndex = 142
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label24.Location = New System.Drawing.Point(7, 81)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(39, 13)
        Me.Label24.TabIndex = 145
        Me.Label24.Text = "Neut."
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(264, 24)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(49, 21)
        Me.TextBox18.TabIndex = 141
        '
        'Setting2
        '
        Me.Setting2.AutoSize = True
        Me.Setting2.Location = New System.Drawing.Point(6, 131)
        Me.Setting2.Name = "Setting2"
        Me.Setting2.Size = New System.Drawing.Size(62, 16)
        Me.Setting2.TabIndex = 144
        Me.Setting2.Text = "Setting"
        Me.Setting2.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label22.Location = New System.Drawing.Point(79, 132)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 13)
        Me.Label22.TabIndex = 116
        Me.Label22.Text = "Travel Multiplier"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Enabled = False
        Me.NumericUpDown1.Location = New System.Drawing.Point(193, 128)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(62, 21)
        Me.NumericUpDown1.TabIndex = 115
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'HScrollBar3
        '
        Me.HScrollBar3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HScrollBar3.Enabled = False
        Me.HScrollBar3.LargeChange = 5
        Me.HScrollBar3.Location = New System.Drawing.Point(54, 51)
        Me.HScrollBar3.Maximum = 219
        Me.HScrollBar3.Minimum = 50
        Me.HScrollBar3.Name = "HScrollBar3"
        Me.HScrollBar3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HScrollBar3.Size = New System.Drawing.Size(204, 20)
        Me.HScrollBar3.TabIndex = 112
        Me.HScrollBar3.TabStop = True
        Me.HScrollBar3.Value = 114
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(28, 13)
        Me.Label18.TabIndex = 111
        Me.Label18.Text = "CW"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button8.Enabled = False
        Me.Button8.Location = New System.Drawing.Point(201, -1)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(83, 22)
        Me.Button8.TabIndex = 110
        Me.Button8.Text = "EPA_Reset"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label21.Location = New System.Drawing.Point(7, 55)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 13)
        Me.Label21.TabIndex = 104
        Me.Label21.Text = "CCW"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HScrollBar2
        '
        Me.HScrollBar2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HScrollBar2.Enabled = False
        Me.HScrollBar2.LargeChange = 5
        Me.HScrollBar2.Location = New System.Drawing.Point(54, 26)
        Me.HScrollBar2.Maximum = 219
        Me.HScrollBar2.Minimum = 50
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HScrollBar2.Size = New System.Drawing.Size(204, 20)
        Me.HScrollBar2.TabIndex = 89
        Me.HScrollBar2.TabStop = True
        Me.HScrollBar2.Value = 110
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox12.Controls.Add(Me.RadioButton21)
        Me.GroupBox12.Controls.Add(Me.RadioButton22)
        Me.GroupBox12.Enabled = False
        Me.GroupBox12.Location = New System.Drawing.Point(8, 408)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(327, 50)
        Me.GroupBox12.TabIndex = 119
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Continuous speed mode"
        Me.GroupBox12.UseCompatibleTextRendering = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(29, 23)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(39, 16)
        Me.RadioButton21.TabIndex = 73
        Me.RadioButton21.Text = "On"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Checked = True
        Me.RadioButton22.Location = New System.Drawing.Point(160, 23)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(38, 16)
        Me.RadioButton22.TabIndex = 74
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = "Off"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Info
        Me.ClientSize = New System.Drawing.Size(1361, 649)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Valdania BLDC_HSR User interface_Ver 3.1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents FS_Start As System.Windows.Forms.CheckBox
    Friend WithEvents FileSystemWatcher1 As System.IO.FileSystemWatcher
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents US As System.Windows.Forms.TextBox
End Class
