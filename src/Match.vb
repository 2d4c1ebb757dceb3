Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Match
	Inherits System.Windows.Forms.Form

	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents Command15 As System.Windows.Forms.Button
	Friend WithEvents Command16 As System.Windows.Forms.Button
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	''' <summary>
	''' NumericUpDown1 to NumericUpDown3 hold blue points, deductions and warnings, and
	''' NumericUpDown4 to NumericUpDown6 hold the same for red. Each keeps the default Minimum of 0
	''' and gets a Maximum of 99 in InitializeComponent, so a warning count of -1 or 100 cannot be
	''' shown.
	''' </summary>
	Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
	Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
	''' <summary>
	''' NumericUpDown7 allows up to 999, and NumericUpDown8, labelled Round, allows up to 10. azzera
	''' writes VAR_GLOB.round into NumericUpDown8, so round must stay within 0 to 10.
	''' </summary>
	Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
	''' <summary>
	''' GroupBox1 to GroupBox4 each hold one TextBox and a grid of three rows by two columns. The
	''' left column is light steel blue and the right is light pink. On screen GroupBox4 sits at x
	''' 155, between GroupBox1 and GroupBox2.
	''' </summary>
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label44 As System.Windows.Forms.Label
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents Label46 As System.Windows.Forms.Label
	Friend WithEvents Label42 As System.Windows.Forms.Label
	Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents Label34 As System.Windows.Forms.Label
	Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
	Friend WithEvents Label45 As System.Windows.Forms.Label
	Friend WithEvents Label41 As System.Windows.Forms.Label
	Friend WithEvents Label37 As System.Windows.Forms.Label
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents Label47 As System.Windows.Forms.Label
	Friend WithEvents Label43 As System.Windows.Forms.Label
	Friend WithEvents Label39 As System.Windows.Forms.Label
	Friend WithEvents Label35 As System.Windows.Forms.Label
	Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	''' <summary>
	''' Timer13, Timer14 and TimerUdG_OK are created in InitializeComponent with no Interval set, so
	''' they keep the Timer default.
	''' </summary>
	Friend WithEvents Timer13 As System.Windows.Forms.Timer
	Friend WithEvents Timer14 As System.Windows.Forms.Timer
	''' <summary>
	''' These six-character labels form the third row of each judge group box. B names the blue
	''' column and R the red one, and azzera sets all of them back to "0" in black.
	''' </summary>
	Friend WithEvents Label_A1B3 As System.Windows.Forms.Label
	Friend WithEvents Label_A4B3 As System.Windows.Forms.Label
	Friend WithEvents Label_A3B3 As System.Windows.Forms.Label
	Friend WithEvents Label_A2B3 As System.Windows.Forms.Label
	Friend WithEvents Label_A4R3 As System.Windows.Forms.Label
	Friend WithEvents Label_A3R3 As System.Windows.Forms.Label
	Friend WithEvents Label_A2R3 As System.Windows.Forms.Label
	Friend WithEvents Label_A1R3 As System.Windows.Forms.Label
	Friend WithEvents Label24 As System.Windows.Forms.Label
	''' <summary>
	''' InitializeComponent sets both server timers to 200 ms, so once enabled each fires about five
	''' times a second.
	''' </summary>
	Friend WithEvents TimerServer1 As System.Windows.Forms.Timer
	Friend WithEvents TimerServer2 As System.Windows.Forms.Timer
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents TimerUdG_OK As System.Windows.Forms.Timer
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown
		Me.Label14 = New System.Windows.Forms.Label
		Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown
		Me.TextBox9 = New System.Windows.Forms.TextBox
		Me.TextBox10 = New System.Windows.Forms.TextBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.TextBox5 = New System.Windows.Forms.TextBox
		Me.Frame8 = New System.Windows.Forms.GroupBox
		Me.TextBox11 = New System.Windows.Forms.TextBox
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Command2 = New System.Windows.Forms.Button
		Me.Command3 = New System.Windows.Forms.Button
		Me.Command4 = New System.Windows.Forms.Button
		Me.Label24 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Command14 = New System.Windows.Forms.Button
		Me.Label8 = New System.Windows.Forms.Label
		Me.Command18 = New System.Windows.Forms.Button
		Me.Command20 = New System.Windows.Forms.Button
		Me.Command19 = New System.Windows.Forms.Button
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.TextBox7 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
		Me.Label10 = New System.Windows.Forms.Label
		Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
		Me.Label11 = New System.Windows.Forms.Label
		Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
		Me.Label27 = New System.Windows.Forms.Label
		Me.Command8 = New System.Windows.Forms.Button
		Me.Label7 = New System.Windows.Forms.Label
		Me.TextBox8 = New System.Windows.Forms.TextBox
		Me.Label33 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
		Me.Label15 = New System.Windows.Forms.Label
		Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
		Me.Label16 = New System.Windows.Forms.Label
		Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
		Me.Label28 = New System.Windows.Forms.Label
		Me.Command9 = New System.Windows.Forms.Button
		Me.Label26 = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label36 = New System.Windows.Forms.Label
		Me.Label40 = New System.Windows.Forms.Label
		Me.Label44 = New System.Windows.Forms.Label
		Me.Label_A1B3 = New System.Windows.Forms.Label
		Me.Label_A1R3 = New System.Windows.Forms.Label
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.TextBox2 = New System.Windows.Forms.TextBox
		Me.Label32 = New System.Windows.Forms.Label
		Me.Label37 = New System.Windows.Forms.Label
		Me.Label41 = New System.Windows.Forms.Label
		Me.Label45 = New System.Windows.Forms.Label
		Me.Label_A2B3 = New System.Windows.Forms.Label
		Me.Label_A2R3 = New System.Windows.Forms.Label
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.TextBox3 = New System.Windows.Forms.TextBox
		Me.Label34 = New System.Windows.Forms.Label
		Me.Label38 = New System.Windows.Forms.Label
		Me.Label42 = New System.Windows.Forms.Label
		Me.Label46 = New System.Windows.Forms.Label
		Me.Label_A3B3 = New System.Windows.Forms.Label
		Me.Label_A3R3 = New System.Windows.Forms.Label
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.TextBox4 = New System.Windows.Forms.TextBox
		Me.Label35 = New System.Windows.Forms.Label
		Me.Label39 = New System.Windows.Forms.Label
		Me.Label43 = New System.Windows.Forms.Label
		Me.Label47 = New System.Windows.Forms.Label
		Me.Label_A4B3 = New System.Windows.Forms.Label
		Me.Label_A4R3 = New System.Windows.Forms.Label
		Me.Command6 = New System.Windows.Forms.Button
		Me.Command12 = New System.Windows.Forms.Button
		Me.Command11 = New System.Windows.Forms.Button
		Me.BT_newMatch = New System.Windows.Forms.Button
		Me.Command13 = New System.Windows.Forms.Button
		Me.Command17 = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.TextBox6 = New System.Windows.Forms.TextBox
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer13 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer14 = New System.Windows.Forms.Timer(Me.components)
		Me.TimerServer1 = New System.Windows.Forms.Timer(Me.components)
		Me.TimerServer2 = New System.Windows.Forms.Timer(Me.components)
		Me.TimerUdG_OK = New System.Windows.Forms.Timer(Me.components)
		Me.Frame1.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame1
		'
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Controls.Add(Me.NumericUpDown7)
		Me.Frame1.Controls.Add(Me.Label14)
		Me.Frame1.Controls.Add(Me.NumericUpDown8)
		Me.Frame1.Controls.Add(Me.TextBox9)
		Me.Frame1.Controls.Add(Me.TextBox10)
		Me.Frame1.Location = New System.Drawing.Point(8, 8)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(300, 100)
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(6, 20)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(100, 18)
		'
		'NumericUpDown7
		'
		Me.NumericUpDown7.Location = New System.Drawing.Point(108, 18)
		Me.NumericUpDown7.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
		Me.NumericUpDown7.Name = "NumericUpDown7"
		Me.NumericUpDown7.Size = New System.Drawing.Size(50, 20)
		'
		'Label14
		'
		Me.Label14.Location = New System.Drawing.Point(180, 20)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(50, 18)
		Me.Label14.Text = "Round"
		'
		'NumericUpDown8
		'
		Me.NumericUpDown8.Location = New System.Drawing.Point(236, 18)
		Me.NumericUpDown8.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
		Me.NumericUpDown8.Name = "NumericUpDown8"
		Me.NumericUpDown8.Size = New System.Drawing.Size(50, 20)
		'
		'TextBox9
		'
		Me.TextBox9.Location = New System.Drawing.Point(6, 44)
		Me.TextBox9.Name = "TextBox9"
		Me.TextBox9.Size = New System.Drawing.Size(286, 20)
		'
		'TextBox10
		'
		Me.TextBox10.BackColor = System.Drawing.Color.Yellow
		Me.TextBox10.Location = New System.Drawing.Point(6, 70)
		Me.TextBox10.Name = "TextBox10"
		Me.TextBox10.Size = New System.Drawing.Size(286, 20)
		Me.TextBox10.Visible = False
		'
		'Frame3
		'
		Me.Frame3.Controls.Add(Me.TextBox5)
		Me.Frame3.Location = New System.Drawing.Point(8, 112)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(300, 48)
		'
		'TextBox5
		'
		Me.TextBox5.Location = New System.Drawing.Point(6, 18)
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.Size = New System.Drawing.Size(286, 20)
		'
		'Frame8
		'
		Me.Frame8.Controls.Add(Me.TextBox11)
		Me.Frame8.Location = New System.Drawing.Point(8, 164)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.Size = New System.Drawing.Size(300, 48)
		'
		'TextBox11
		'
		Me.TextBox11.Location = New System.Drawing.Point(6, 18)
		Me.TextBox11.Name = "TextBox11"
		Me.TextBox11.Size = New System.Drawing.Size(286, 20)
		'
		'Frame2
		'
		Me.Frame2.Controls.Add(Me.Label21)
		Me.Frame2.Controls.Add(Me.Label22)
		Me.Frame2.Controls.Add(Me.Label20)
		Me.Frame2.Controls.Add(Me.Command2)
		Me.Frame2.Controls.Add(Me.Command3)
		Me.Frame2.Controls.Add(Me.Command4)
		Me.Frame2.Controls.Add(Me.Label24)
		Me.Frame2.Controls.Add(Me.Label19)
		Me.Frame2.Controls.Add(Me.Command14)
		Me.Frame2.Controls.Add(Me.Label8)
		Me.Frame2.Controls.Add(Me.Command18)
		Me.Frame2.Controls.Add(Me.Command20)
		Me.Frame2.Controls.Add(Me.Command19)
		Me.Frame2.Controls.Add(Me.Label31)
		Me.Frame2.Controls.Add(Me.Label25)
		Me.Frame2.Controls.Add(Me.Label3)
		Me.Frame2.Controls.Add(Me.Label5)
		Me.Frame2.Controls.Add(Me.Label6)
		Me.Frame2.Controls.Add(Me.Label13)
		Me.Frame2.Controls.Add(Me.Label17)
		Me.Frame2.Controls.Add(Me.Label18)
		Me.Frame2.Location = New System.Drawing.Point(316, 8)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(436, 204)
		'
		'Label21
		'
		Me.Label21.Font = New System.Drawing.Font("Arial", 26!, System.Drawing.FontStyle.Bold)
		Me.Label21.Location = New System.Drawing.Point(6, 16)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(70, 50)
		Me.Label21.Text = "0"
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label22
		'
		Me.Label22.Font = New System.Drawing.Font("Arial", 26!, System.Drawing.FontStyle.Bold)
		Me.Label22.Location = New System.Drawing.Point(76, 16)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(20, 50)
		Me.Label22.Text = ":"
		Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label20
		'
		Me.Label20.Font = New System.Drawing.Font("Arial", 26!, System.Drawing.FontStyle.Bold)
		Me.Label20.Location = New System.Drawing.Point(96, 16)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(70, 50)
		Me.Label20.Text = "0"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Command2
		'
		Me.Command2.Location = New System.Drawing.Point(176, 18)
		Me.Command2.Name = "Command2"
		Me.Command2.Size = New System.Drawing.Size(80, 26)
		Me.Command2.Text = "Stop F2"
		'
		'Command3
		'
		Me.Command3.Location = New System.Drawing.Point(262, 18)
		Me.Command3.Name = "Command3"
		Me.Command3.Size = New System.Drawing.Size(80, 26)
		Me.Command3.Text = "Start F3"
		'
		'Command4
		'
		Me.Command4.Location = New System.Drawing.Point(348, 18)
		Me.Command4.Name = "Command4"
		Me.Command4.Size = New System.Drawing.Size(80, 26)
		'
		'Label24
		'
		Me.Label24.ForeColor = System.Drawing.Color.Red
		Me.Label24.Location = New System.Drawing.Point(176, 48)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(252, 18)
		Me.Label24.Visible = False
		'
		'Label19
		'
		Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label19.Location = New System.Drawing.Point(6, 76)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(70, 24)
		Me.Label19.Text = "0"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Command14
		'
		Me.Command14.Location = New System.Drawing.Point(84, 75)
		Me.Command14.Name = "Command14"
		Me.Command14.Size = New System.Drawing.Size(80, 26)
		'
		'Label8
		'
		Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label8.Location = New System.Drawing.Point(6, 110)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(70, 24)
		Me.Label8.Text = "0"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Command18
		'
		Me.Command18.Location = New System.Drawing.Point(84, 109)
		Me.Command18.Name = "Command18"
		Me.Command18.Size = New System.Drawing.Size(80, 26)
		Me.Command18.Text = "Start"
		'
		'Command20
		'
		Me.Command20.Location = New System.Drawing.Point(170, 109)
		Me.Command20.Name = "Command20"
		Me.Command20.Size = New System.Drawing.Size(80, 26)
		Me.Command20.Text = "Stop"
		'
		'Command19
		'
		Me.Command19.Location = New System.Drawing.Point(256, 109)
		Me.Command19.Name = "Command19"
		Me.Command19.Size = New System.Drawing.Size(80, 26)
		'
		'Label31
		'
		Me.Label31.ForeColor = System.Drawing.Color.Red
		Me.Label31.Location = New System.Drawing.Point(340, 110)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(90, 24)
		Me.Label31.Visible = False
		'
		'Label25
		'
		Me.Label25.Location = New System.Drawing.Point(6, 144)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(150, 18)
		'
		'Label3
		'
		Me.Label3.ForeColor = System.Drawing.Color.Red
		Me.Label3.Location = New System.Drawing.Point(160, 144)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(268, 18)
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(6, 172)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(150, 18)
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(160, 172)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(64, 18)
		Me.Label6.Visible = False
		'
		'Label13
		'
		Me.Label13.Location = New System.Drawing.Point(228, 172)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(64, 18)
		Me.Label13.Visible = False
		'
		'Label17
		'
		Me.Label17.Location = New System.Drawing.Point(296, 172)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(64, 18)
		Me.Label17.Visible = False
		'
		'Label18
		'
		Me.Label18.Location = New System.Drawing.Point(364, 172)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(64, 18)
		Me.Label18.Visible = False
		'
		'TextBox7
		'
		Me.TextBox7.Location = New System.Drawing.Point(8, 218)
		Me.TextBox7.Name = "TextBox7"
		Me.TextBox7.Size = New System.Drawing.Size(284, 20)
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.MediumBlue
		Me.Label2.Font = New System.Drawing.Font("Arial", 26!, System.Drawing.FontStyle.Bold)
		Me.Label2.Location = New System.Drawing.Point(8, 242)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(80, 64)
		Me.Label2.Text = "0"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label9
		'
		Me.Label9.Location = New System.Drawing.Point(94, 244)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(62, 16)
		Me.Label9.Text = "Pt."
		'
		'NumericUpDown1
		'
		Me.NumericUpDown1.Location = New System.Drawing.Point(94, 262)
		Me.NumericUpDown1.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
		Me.NumericUpDown1.Name = "NumericUpDown1"
		Me.NumericUpDown1.Size = New System.Drawing.Size(50, 20)
		'
		'Label10
		'
		Me.Label10.Location = New System.Drawing.Point(160, 244)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(62, 16)
		Me.Label10.Text = "Ded."
		'
		'NumericUpDown2
		'
		Me.NumericUpDown2.Location = New System.Drawing.Point(160, 262)
		Me.NumericUpDown2.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
		Me.NumericUpDown2.Name = "NumericUpDown2"
		Me.NumericUpDown2.Size = New System.Drawing.Size(50, 20)
		'
		'Label11
		'
		Me.Label11.Location = New System.Drawing.Point(226, 244)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(74, 16)
		Me.Label11.Text = "Amm./Warn."
		'
		'NumericUpDown3
		'
		Me.NumericUpDown3.Location = New System.Drawing.Point(226, 262)
		Me.NumericUpDown3.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
		Me.NumericUpDown3.Name = "NumericUpDown3"
		Me.NumericUpDown3.Size = New System.Drawing.Size(50, 20)
		'
		'Label27
		'
		Me.Label27.Location = New System.Drawing.Point(94, 286)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(50, 18)
		Me.Label27.Text = "0"
		'
		'Command8
		'
		Me.Command8.Location = New System.Drawing.Point(298, 218)
		Me.Command8.Name = "Command8"
		Me.Command8.Size = New System.Drawing.Size(78, 40)
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(298, 262)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(78, 20)
		Me.Label7.Text = "0"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'TextBox8
		'
		Me.TextBox8.Location = New System.Drawing.Point(384, 218)
		Me.TextBox8.Name = "TextBox8"
		Me.TextBox8.Size = New System.Drawing.Size(284, 20)
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.Color.Firebrick
		Me.Label33.Font = New System.Drawing.Font("Arial", 26!, System.Drawing.FontStyle.Bold)
		Me.Label33.Location = New System.Drawing.Point(384, 242)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(80, 64)
		Me.Label33.Text = "0"
		Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label12
		'
		Me.Label12.Location = New System.Drawing.Point(470, 244)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(62, 16)
		Me.Label12.Text = "Pt."
		'
		'NumericUpDown4
		'
		Me.NumericUpDown4.Location = New System.Drawing.Point(470, 262)
		Me.NumericUpDown4.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
		Me.NumericUpDown4.Name = "NumericUpDown4"
		Me.NumericUpDown4.Size = New System.Drawing.Size(50, 20)
		'
		'Label15
		'
		Me.Label15.Location = New System.Drawing.Point(536, 244)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(62, 16)
		Me.Label15.Text = "Ded."
		'
		'NumericUpDown5
		'
		Me.NumericUpDown5.Location = New System.Drawing.Point(536, 262)
		Me.NumericUpDown5.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
		Me.NumericUpDown5.Name = "NumericUpDown5"
		Me.NumericUpDown5.Size = New System.Drawing.Size(50, 20)
		'
		'Label16
		'
		Me.Label16.Location = New System.Drawing.Point(602, 244)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(74, 16)
		Me.Label16.Text = "Amm./Warn."
		'
		'NumericUpDown6
		'
		Me.NumericUpDown6.Location = New System.Drawing.Point(602, 262)
		Me.NumericUpDown6.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
		Me.NumericUpDown6.Name = "NumericUpDown6"
		Me.NumericUpDown6.Size = New System.Drawing.Size(50, 20)
		'
		'Label28
		'
		Me.Label28.Location = New System.Drawing.Point(470, 286)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(50, 18)
		Me.Label28.Text = "0"
		'
		'Command9
		'
		Me.Command9.Location = New System.Drawing.Point(674, 218)
		Me.Command9.Name = "Command9"
		Me.Command9.Size = New System.Drawing.Size(78, 40)
		'
		'Label26
		'
		Me.Label26.Location = New System.Drawing.Point(674, 262)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(78, 20)
		Me.Label26.Text = "0"
		Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.TextBox1)
		Me.GroupBox1.Controls.Add(Me.Label30)
		Me.GroupBox1.Controls.Add(Me.Label36)
		Me.GroupBox1.Controls.Add(Me.Label40)
		Me.GroupBox1.Controls.Add(Me.Label44)
		Me.GroupBox1.Controls.Add(Me.Label_A1B3)
		Me.GroupBox1.Controls.Add(Me.Label_A1R3)
		Me.GroupBox1.Location = New System.Drawing.Point(8, 315)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(145, 120)
		'
		'TextBox1
		'
		Me.TextBox1.Location = New System.Drawing.Point(6, 16)
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Size = New System.Drawing.Size(133, 20)
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label30.Location = New System.Drawing.Point(6, 42)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(63, 22)
		Me.Label30.Text = "0"
		Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label36
		'
		Me.Label36.BackColor = System.Drawing.Color.LightPink
		Me.Label36.Location = New System.Drawing.Point(76, 42)
		Me.Label36.Name = "Label36"
		Me.Label36.Size = New System.Drawing.Size(63, 22)
		Me.Label36.Text = "0"
		Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label40
		'
		Me.Label40.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label40.Location = New System.Drawing.Point(6, 67)
		Me.Label40.Name = "Label40"
		Me.Label40.Size = New System.Drawing.Size(63, 22)
		Me.Label40.Text = "0"
		Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label44
		'
		Me.Label44.BackColor = System.Drawing.Color.LightPink
		Me.Label44.Location = New System.Drawing.Point(76, 67)
		Me.Label44.Name = "Label44"
		Me.Label44.Size = New System.Drawing.Size(63, 22)
		Me.Label44.Text = "0"
		Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label_A1B3
		'
		Me.Label_A1B3.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label_A1B3.Location = New System.Drawing.Point(6, 92)
		Me.Label_A1B3.Name = "Label_A1B3"
		Me.Label_A1B3.Size = New System.Drawing.Size(63, 22)
		Me.Label_A1B3.Text = "0"
		Me.Label_A1B3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label_A1R3
		'
		Me.Label_A1R3.BackColor = System.Drawing.Color.LightPink
		Me.Label_A1R3.Location = New System.Drawing.Point(76, 92)
		Me.Label_A1R3.Name = "Label_A1R3"
		Me.Label_A1R3.Size = New System.Drawing.Size(63, 22)
		Me.Label_A1R3.Text = "0"
		Me.Label_A1R3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.TextBox2)
		Me.GroupBox2.Controls.Add(Me.Label32)
		Me.GroupBox2.Controls.Add(Me.Label37)
		Me.GroupBox2.Controls.Add(Me.Label41)
		Me.GroupBox2.Controls.Add(Me.Label45)
		Me.GroupBox2.Controls.Add(Me.Label_A2B3)
		Me.GroupBox2.Controls.Add(Me.Label_A2R3)
		Me.GroupBox2.Location = New System.Drawing.Point(302, 315)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(145, 120)
		'
		'TextBox2
		'
		Me.TextBox2.Location = New System.Drawing.Point(6, 16)
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.Size = New System.Drawing.Size(133, 20)
		'
		'Label32
		'
		Me.Label32.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label32.Location = New System.Drawing.Point(6, 42)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(63, 22)
		Me.Label32.Text = "0"
		Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label37
		'
		Me.Label37.BackColor = System.Drawing.Color.LightPink
		Me.Label37.Location = New System.Drawing.Point(76, 42)
		Me.Label37.Name = "Label37"
		Me.Label37.Size = New System.Drawing.Size(63, 22)
		Me.Label37.Text = "0"
		Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label41
		'
		Me.Label41.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label41.Location = New System.Drawing.Point(6, 67)
		Me.Label41.Name = "Label41"
		Me.Label41.Size = New System.Drawing.Size(63, 22)
		Me.Label41.Text = "0"
		Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label45
		'
		Me.Label45.BackColor = System.Drawing.Color.LightPink
		Me.Label45.Location = New System.Drawing.Point(76, 67)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(63, 22)
		Me.Label45.Text = "0"
		Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label_A2B3
		'
		Me.Label_A2B3.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label_A2B3.Location = New System.Drawing.Point(6, 92)
		Me.Label_A2B3.Name = "Label_A2B3"
		Me.Label_A2B3.Size = New System.Drawing.Size(63, 22)
		Me.Label_A2B3.Text = "0"
		Me.Label_A2B3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label_A2R3
		'
		Me.Label_A2R3.BackColor = System.Drawing.Color.LightPink
		Me.Label_A2R3.Location = New System.Drawing.Point(76, 92)
		Me.Label_A2R3.Name = "Label_A2R3"
		Me.Label_A2R3.Size = New System.Drawing.Size(63, 22)
		Me.Label_A2R3.Text = "0"
		Me.Label_A2R3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.TextBox3)
		Me.GroupBox3.Controls.Add(Me.Label34)
		Me.GroupBox3.Controls.Add(Me.Label38)
		Me.GroupBox3.Controls.Add(Me.Label42)
		Me.GroupBox3.Controls.Add(Me.Label46)
		Me.GroupBox3.Controls.Add(Me.Label_A3B3)
		Me.GroupBox3.Controls.Add(Me.Label_A3R3)
		Me.GroupBox3.Location = New System.Drawing.Point(449, 315)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(145, 120)
		'
		'TextBox3
		'
		Me.TextBox3.Location = New System.Drawing.Point(6, 16)
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Size = New System.Drawing.Size(133, 20)
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label34.Location = New System.Drawing.Point(6, 42)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(63, 22)
		Me.Label34.Text = "0"
		Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label38
		'
		Me.Label38.BackColor = System.Drawing.Color.LightPink
		Me.Label38.Location = New System.Drawing.Point(76, 42)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(63, 22)
		Me.Label38.Text = "0"
		Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label42
		'
		Me.Label42.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label42.Location = New System.Drawing.Point(6, 67)
		Me.Label42.Name = "Label42"
		Me.Label42.Size = New System.Drawing.Size(63, 22)
		Me.Label42.Text = "0"
		Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label46
		'
		Me.Label46.BackColor = System.Drawing.Color.LightPink
		Me.Label46.Location = New System.Drawing.Point(76, 67)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(63, 22)
		Me.Label46.Text = "0"
		Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label_A3B3
		'
		Me.Label_A3B3.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label_A3B3.Location = New System.Drawing.Point(6, 92)
		Me.Label_A3B3.Name = "Label_A3B3"
		Me.Label_A3B3.Size = New System.Drawing.Size(63, 22)
		Me.Label_A3B3.Text = "0"
		Me.Label_A3B3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label_A3R3
		'
		Me.Label_A3R3.BackColor = System.Drawing.Color.LightPink
		Me.Label_A3R3.Location = New System.Drawing.Point(76, 92)
		Me.Label_A3R3.Name = "Label_A3R3"
		Me.Label_A3R3.Size = New System.Drawing.Size(63, 22)
		Me.Label_A3R3.Text = "0"
		Me.Label_A3R3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.TextBox4)
		Me.GroupBox4.Controls.Add(Me.Label35)
		Me.GroupBox4.Controls.Add(Me.Label39)
		Me.GroupBox4.Controls.Add(Me.Label43)
		Me.GroupBox4.Controls.Add(Me.Label47)
		Me.GroupBox4.Controls.Add(Me.Label_A4B3)
		Me.GroupBox4.Controls.Add(Me.Label_A4R3)
		Me.GroupBox4.Location = New System.Drawing.Point(155, 315)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(145, 120)
		'
		'TextBox4
		'
		Me.TextBox4.Location = New System.Drawing.Point(6, 16)
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.Size = New System.Drawing.Size(133, 20)
		'
		'Label35
		'
		Me.Label35.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label35.Location = New System.Drawing.Point(6, 42)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(63, 22)
		Me.Label35.Text = "0"
		Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label39
		'
		Me.Label39.BackColor = System.Drawing.Color.LightPink
		Me.Label39.Location = New System.Drawing.Point(76, 42)
		Me.Label39.Name = "Label39"
		Me.Label39.Size = New System.Drawing.Size(63, 22)
		Me.Label39.Text = "0"
		Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label43
		'
		Me.Label43.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label43.Location = New System.Drawing.Point(6, 67)
		Me.Label43.Name = "Label43"
		Me.Label43.Size = New System.Drawing.Size(63, 22)
		Me.Label43.Text = "0"
		Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label47
		'
		Me.Label47.BackColor = System.Drawing.Color.LightPink
		Me.Label47.Location = New System.Drawing.Point(76, 67)
		Me.Label47.Name = "Label47"
		Me.Label47.Size = New System.Drawing.Size(63, 22)
		Me.Label47.Text = "0"
		Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label_A4B3
		'
		Me.Label_A4B3.BackColor = System.Drawing.Color.LightSteelBlue
		Me.Label_A4B3.Location = New System.Drawing.Point(6, 92)
		Me.Label_A4B3.Name = "Label_A4B3"
		Me.Label_A4B3.Size = New System.Drawing.Size(63, 22)
		Me.Label_A4B3.Text = "0"
		Me.Label_A4B3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label_A4R3
		'
		Me.Label_A4R3.BackColor = System.Drawing.Color.LightPink
		Me.Label_A4R3.Location = New System.Drawing.Point(76, 92)
		Me.Label_A4R3.Name = "Label_A4R3"
		Me.Label_A4R3.Size = New System.Drawing.Size(63, 22)
		Me.Label_A4R3.Text = "0"
		Me.Label_A4R3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Command6
		'
		Me.Command6.Location = New System.Drawing.Point(600, 315)
		Me.Command6.Name = "Command6"
		Me.Command6.Size = New System.Drawing.Size(152, 30)
		'
		'Command12
		'
		Me.Command12.Location = New System.Drawing.Point(600, 349)
		Me.Command12.Name = "Command12"
		Me.Command12.Size = New System.Drawing.Size(152, 30)
		'
		'Command11
		'
		Me.Command11.Location = New System.Drawing.Point(600, 383)
		Me.Command11.Name = "Command11"
		Me.Command11.Size = New System.Drawing.Size(152, 30)
		'
		'BT_newMatch
		'
		Me.BT_newMatch.Location = New System.Drawing.Point(600, 417)
		Me.BT_newMatch.Name = "BT_newMatch"
		Me.BT_newMatch.Size = New System.Drawing.Size(152, 30)
		'
		'Command13
		'
		Me.Command13.Location = New System.Drawing.Point(600, 451)
		Me.Command13.Name = "Command13"
		Me.Command13.Size = New System.Drawing.Size(152, 30)
		'
		'Command17
		'
		Me.Command17.Location = New System.Drawing.Point(600, 485)
		Me.Command17.Name = "Command17"
		Me.Command17.Size = New System.Drawing.Size(152, 30)
		Me.Command17.Text = "Tabellone"
		'
		'Command1
		'
		Me.Command1.Location = New System.Drawing.Point(600, 519)
		Me.Command1.Name = "Command1"
		Me.Command1.Size = New System.Drawing.Size(152, 30)
		'
		'TextBox6
		'
		Me.TextBox6.Location = New System.Drawing.Point(8, 440)
		Me.TextBox6.Multiline = True
		Me.TextBox6.Name = "TextBox6"
		Me.TextBox6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.TextBox6.Size = New System.Drawing.Size(586, 112)
		'
		'Timer1
		'
		Me.Timer1.Interval = 100
		'
		'Timer2
		'
		Me.Timer2.Interval = 1000
		'
		'Timer4
		'
		Me.Timer4.Interval = 1000
		'
		'TimerServer1
		'
		Me.TimerServer1.Interval = 200
		'
		'TimerServer2
		'
		Me.TimerServer2.Interval = 200
		'
		'Match
		'
		Me.ClientSize = New System.Drawing.Size(760, 560)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame8)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.TextBox7)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.NumericUpDown1)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.NumericUpDown2)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.NumericUpDown3)
		Me.Controls.Add(Me.Label27)
		Me.Controls.Add(Me.Command8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.TextBox8)
		Me.Controls.Add(Me.Label33)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.NumericUpDown4)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.NumericUpDown5)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.NumericUpDown6)
		Me.Controls.Add(Me.Label28)
		Me.Controls.Add(Me.Command9)
		Me.Controls.Add(Me.Label26)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox3)
		Me.Controls.Add(Me.GroupBox4)
		Me.Controls.Add(Me.Command6)
		Me.Controls.Add(Me.Command12)
		Me.Controls.Add(Me.Command11)
		Me.Controls.Add(Me.BT_newMatch)
		Me.Controls.Add(Me.Command13)
		Me.Controls.Add(Me.Command17)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.TextBox6)
		Me.Name = "Match"
		Me.Text = "Match"
		Me.Frame1.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame8.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox4.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
	
	''' <summary>
	''' Starts Timer10 at 500 ms. azzera stops it.
	''' </summary>
	Public Sub FlashBig()
		' The interval is set before enabling, so the first tick comes 500 ms after the call,
		' whatever interval Timer10 had before.
		Timer10.Interval = 500
		Timer10.Enabled = True
	End Sub
	
	''' <summary>
	''' PiuMeno is a change to the blue warning count, not a new total, and it may be negative. The
	''' count is stored, mirrored to NumericUpDown3 and MScr, logged, and then FineAnticipata runs
	''' last.
	''' </summary>
	Public Sub Ammonizione_Blu(ByRef PiuMeno As Short)
		Dim MessaggioTimer As String = ""
		Dim MessaggioMsgBox As String = ""
		' For a Lingua other than 0 or 1 the prefix stays empty, so only the number is logged.
		Select Case VAR_GLOB.Lingua
			Case 0 'Italiano
				MessaggioTimer = "Amm.Blu-"
				MessaggioMsgBox = "Limite max penalità BLU"
			Case 1 'Inglese
				MessaggioTimer = "Warn.Blu-"
				MessaggioMsgBox = "Max penality BLU"
		End Select
		
		' The delta is added in Short arithmetic. For example, Amm_blu at 1 with PiuMeno at -1
		' gives 0, which also hides MScr.Label30 below.
		VAR_GLOB.Amm_blu = VAR_GLOB.Amm_blu + PiuMeno
		' The new count must lie inside the control's Minimum and Maximum, or the assignment
		' throws after Amm_blu has already changed.
		NumericUpDown3.Value = VAR_GLOB.Amm_blu
		' CalcolaBluRosso runs once the new count is stored. When the call comes from VariaBlu, it
		' runs a second time after this method returns.
		CalcolaBluRosso()
		MScr.Label7.Text = CStr(VAR_GLOB.Amm_blu)
		' The label is shown first and then hidden when the count is even, so it ends up matching
		' the current parity whatever its previous state.
		MScr.Label30.Visible = True
		' Shows MScr.Label30 only while the blue warning count is odd. Halving an even count gives
		' a whole number equal to its Int, so 2 hides the label, while 3 gives 1.5 against 1 and
		' shows it.
		If ((Int(VAR_GLOB.Amm_blu * 0.5)) = (VAR_GLOB.Amm_blu * 0.5)) Then
			MScr.Label30.Visible = False
		End If
		
		
		' After the assignment above, NumericUpDown3.Value equals Amm_blu. With Lingua 0 and a
		' count of 3, the logged text is "Amm.Blu-3".
		TempoEvento(MessaggioTimer & NumericUpDown3.Value)
		
		' FineAnticipata runs only after the count, both displays and the log entry are updated.
		FineAnticipata()
		
	End Sub
	
	''' <summary>
	''' This is the red counterpart of Ammonizione_Blu. PiuMeno is a change that may be negative,
	''' not a new total. The count is stored, mirrored to NumericUpDown6 and MScr.Label10, logged,
	''' and then FineAnticipata runs last.
	''' </summary>
	Public Sub Ammonizione_Rosso(ByRef PiuMeno As Short)
		Dim MessaggioTimer As String = ""
		Dim MessaggioMsgBox As String = ""
		' For a Lingua other than 0 or 1 the prefix stays empty, so only the number is logged.
		Select Case VAR_GLOB.Lingua
			Case 0 'Italiano
				MessaggioTimer = "Amm.Rosso-"
				MessaggioMsgBox = "Limite max penalità ROSSO"
			Case 1 'Inglese
				MessaggioTimer = "Warn.Red-"
				MessaggioMsgBox = "Max penality RED"
		End Select
		
		' With Amm_rosso at 2 and PiuMeno at 1, the stored count becomes 3. That makes
		' MScr.Label29 visible below.
		VAR_GLOB.Amm_rosso = VAR_GLOB.Amm_rosso + PiuMeno
		' The new count must lie inside the control's Minimum and Maximum, or the assignment
		' throws after Amm_rosso has already changed.
		NumericUpDown6.Value = VAR_GLOB.Amm_rosso
		Call CalcolaBluRosso()
		' MScr.Label10 mirrors the red warning count, and azzera resets it to "0".
		MScr.Label10.Text = CStr(VAR_GLOB.Amm_rosso)
		MScr.Label29.Visible = True
		' Same parity rule for red: MScr.Label29 is visible only while Amm_rosso is odd, so 1 or 3
		' shows it and 0 or 2 hides it.
		If ((Int(VAR_GLOB.Amm_rosso * 0.5)) = (VAR_GLOB.Amm_rosso * 0.5)) Then
			MScr.Label29.Visible = False
		End If
		
		' With Lingua 1 and a count of 2, the logged text is "Warn.Red-2".
		TempoEvento(MessaggioTimer & NumericUpDown6.Value)
		
		FineAnticipata()
		
	End Sub
	
	''' <summary>
	''' Index 0 sets red points, 1 sets red deductions and 2 sets red warnings. For 0 and 1, IncDec
	''' is stored as the new absolute value.
	''' </summary>
	Public Sub VariaRosso(ByRef Index As Short, ByRef IncDec As Short)
		'variazione valore sul tasto rosso
		Dim PiuMeno As Short
		
		Select Case Index
			Case 0 're
				' Points overwrite the stored total instead of adding to it. An IncDec of 5 logs
				' "Red->5" whatever the previous value was.
				VAR_GLOB.Punti_rosso = IncDec
				MScr.Label9.Text = CStr(VAR_GLOB.Punti_rosso)
				TempoEvento("Red->" & CStr(VAR_GLOB.Punti_rosso))
			Case 1 'dp
				VAR_GLOB.Dedp_rosso = IncDec
				MScr.Label11.Text = CStr(VAR_GLOB.Dedp_rosso)
				' No separator is placed between the prefix and the number, so a deduction of 2
				' logs "Ded.Red2".
				TempoEvento("Ded.Red" & CStr(VAR_GLOB.Dedp_rosso))
			Case 2 'am
				' Ammonizione_Rosso adds its argument, so the absolute value in IncDec becomes a
				' delta. With Amm_rosso at 2 and IncDec at 3, PiuMeno is 1.
				PiuMeno = IncDec - VAR_GLOB.Amm_rosso
				Ammonizione_Rosso(PiuMeno)
		End Select
		' This runs for every Index. An Index outside 0 to 2 changes no value but still
		' recalculates and then reaches FineAnticipata.
		CalcolaBluRosso()
		' A warning change skips this because Ammonizione_Rosso already ran FineAnticipata. Points
		' and deductions reach it only here.
		If Index <> 2 Then
			FineAnticipata()
		End If
	End Sub
	
	''' <summary>
	''' Index 0 sets blue points, 1 sets blue deductions and 2 sets blue warnings. For 0 and 1,
	''' IncDec is stored as the new absolute value.
	''' </summary>
	Public Sub VariaBlu(ByVal Index As Short, ByVal IncDec As Short)
		'variazione valore sul tasto blu
		Dim PiuMeno As Short
		
		' Index and IncDec are ByVal here, so this method can never write back to a caller's
		' variables. Cases 0 and 1 store IncDec as the new absolute value.
		Select Case Index
			Case 0 're
				VAR_GLOB.Punti_blu = IncDec
				MScr.Label6.Text = CStr(VAR_GLOB.Punti_blu)
				' A blue point total of 4 logs "Blu->4" and shows 4 on MScr.Label6.
				TempoEvento("Blu->" & CStr(VAR_GLOB.Punti_blu))
			Case 1 'dp
				VAR_GLOB.Dedp_blu = IncDec
				MScr.Label8.Text = CStr(VAR_GLOB.Dedp_blu)
				TempoEvento("Ded.Blu" & CStr(VAR_GLOB.Dedp_blu))
			Case 2 'am
				' Ammonizione_Blu adds its argument, so the absolute value in IncDec becomes a
				' delta. With Amm_blu at 2 and IncDec at 3, PiuMeno is 1.
				PiuMeno = IncDec - VAR_GLOB.Amm_blu
				Ammonizione_Blu(PiuMeno)
		End Select
		' For Index 2 this is the second recalculation, because Ammonizione_Blu already called
		' CalcolaBluRosso.
		CalcolaBluRosso()
		' A warning change skips this because Ammonizione_Blu already ran FineAnticipata. Points
		' and deductions reach it only here.
		If Index <> 2 Then
			FineAnticipata()
		End If
	End Sub
	
	''' <summary>
	''' Clears scores, warnings, deductions, the event log, the clock values and both scoreboards
	''' for a new match or round.
	''' </summary>
	Public Sub azzera()
		Dim n As Short
		
		' Sel is cleared first, together with the event log text and the on-form totals.
		VAR_GLOB.Sel = 0
		TextBox6.Text = ""
		' Label2 and Label33 are the large blue and red score labels, and both start again at "0".
		Label2.Text = "0"
		Label33.Text = "0"
		Label7.Text = "0"
		Label26.Text = "0"
		Label27.Text = "0"
		Label28.Text = "0"
		Label8.Text = "0"
		Label31.Visible = False
		VAR_GLOB.flag = False
		
		' All 24 judge labels are set back to black before their texts are set to "0".
		Label30.ForeColor = System.Drawing.Color.Black
		Label32.ForeColor = System.Drawing.Color.Black
		Label34.ForeColor = System.Drawing.Color.Black
		Label35.ForeColor = System.Drawing.Color.Black
		Label36.ForeColor = System.Drawing.Color.Black
		Label37.ForeColor = System.Drawing.Color.Black
		Label38.ForeColor = System.Drawing.Color.Black
		Label39.ForeColor = System.Drawing.Color.Black
		Label40.ForeColor = System.Drawing.Color.Black
		Label41.ForeColor = System.Drawing.Color.Black
		Label42.ForeColor = System.Drawing.Color.Black
		Label43.ForeColor = System.Drawing.Color.Black
		Label44.ForeColor = System.Drawing.Color.Black
		Label45.ForeColor = System.Drawing.Color.Black
		Label46.ForeColor = System.Drawing.Color.Black
		Label47.ForeColor = System.Drawing.Color.Black
		Label_A1B3.ForeColor = System.Drawing.Color.Black
		Label_A1R3.ForeColor = System.Drawing.Color.Black
		Label_A2B3.ForeColor = System.Drawing.Color.Black
		Label_A2R3.ForeColor = System.Drawing.Color.Black
		Label_A3B3.ForeColor = System.Drawing.Color.Black
		Label_A3R3.ForeColor = System.Drawing.Color.Black
		Label_A4B3.ForeColor = System.Drawing.Color.Black
		Label_A4R3.ForeColor = System.Drawing.Color.Black
		
		Label30.Text = "0"
		Label32.Text = "0"
		Label34.Text = "0"
		Label35.Text = "0"
		Label36.Text = "0"
		Label37.Text = "0"
		Label38.Text = "0"
		Label39.Text = "0"
		Label40.Text = "0"
		Label41.Text = "0"
		Label42.Text = "0"
		Label43.Text = "0"
		Label44.Text = "0"
		Label45.Text = "0"
		Label46.Text = "0"
		Label47.Text = "0"
		Label_A1B3.Text = "0"
		Label_A1R3.Text = "0"
		Label_A2B3.Text = "0"
		Label_A2R3.Text = "0"
		Label_A3B3.Text = "0"
		Label_A3R3.Text = "0"
		Label_A4B3.Text = "0"
		Label_A4R3.Text = "0"
		
		' The four small labels in the bottom row of Frame2 are hidden until something shows them
		' again.
		Label6.Visible = False
		Label13.Visible = False
		Label17.Visible = False
		Label18.Visible = False
		
		' The reset text has four two-digit fields separated by dashes.
		Label5.Text = "00-00-00-00"
        ' Four entries are cleared in each of these arrays, so each needs an upper bound of at
        ' least 3.
        For n = 0 To 3
            VAR_GLOB.AB(n) = 0
            VAR_GLOB.AR(n) = 0
            VAR_GLOB.AB2p(n) = 0
            VAR_GLOB.AR2p(n) = 0
            VAR_GLOB.AR3p(n) = 0
            VAR_GLOB.AB3p(n) = 0
        Next n
        ' Five entries are cleared in each array, and every UdgOK flag is set back to True.
        For n = 0 To 4
            VAR_GLOB.Blu1(n) = 0
            VAR_GLOB.Blu2(n) = 0
            VAR_GLOB.Blu3(n) = 0
            VAR_GLOB.Red1(n) = 0
            VAR_GLOB.Red2(n) = 0
            VAR_GLOB.Red3(n) = 0
            VAR_GLOB.UdgOK(n) = True
        Next n
		
		' The point totals, the grand totals, the warnings, the deductions and Delta are all set
		' to 0. Ammonizione_Blu and Ammonizione_Rosso then count from 0 again.
		VAR_GLOB.Punti_blu = 0
		VAR_GLOB.Punti_rosso = 0
		
		VAR_GLOB.TotaleBlu = 0
		VAR_GLOB.TotaleRosso = 0
		
		VAR_GLOB.Amm_blu = 0
		VAR_GLOB.Amm_rosso = 0
		VAR_GLOB.Dedp_blu = 0
		VAR_GLOB.Dedp_rosso = 0
		VAR_GLOB.Delta = 0
		' N_evento goes back to 0 and the event array is blanked below, so the next event starts a
		' fresh list.
		VAR_GLOB.N_evento = 0
		VAR_GLOB.TempoPerso = 0
        ' All 200 event slots are blanked, with Tipo set to three spaces. VAR_GLOB.ev needs an
        ' upper bound of at least 199.
        For n = 0 To 199
            VAR_GLOB.ev(n).Tipo = "   "
            VAR_GLOB.ev(n).Min = 0
            VAR_GLOB.ev(n).Sec = 0
            VAR_GLOB.ev(n).Dec = 0
            VAR_GLOB.ev(n).Round = 0
        Next n
		' All six counters go to 0, which lies inside each control's range of 0 to 99.
		NumericUpDown1.Value = 0
		NumericUpDown2.Value = 0
		NumericUpDown3.Value = 0
		NumericUpDown4.Value = 0
		NumericUpDown5.Value = 0
		NumericUpDown6.Value = 0
		' The clock counters are zeroed before Label20, Label21 and Label19 are rewritten from
		' them, so each of those labels shows "0".
		VAR_GLOB.secondi_vis = 0
		VAR_GLOB.secondi_pausa = 0
		VAR_GLOB.secondi = 0
        VAR_GLOB.decimi = 0
		VAR_GLOB.minuti = 0
        Label20.Text = CStr(VAR_GLOB.secondi)
        Label21.Text = CStr(VAR_GLOB.minuti)
		Label19.Text = CStr(VAR_GLOB.secondi_pausa)
		TextBox6.Text = ""
		TextBox10.Text = ""
		TextBox10.Visible = False
		Label24.Visible = False
		
		' Only Timer1, Timer2 and Timer10 are stopped here. The other timers keep their current
		' state.
		Timer1.Enabled = False
		Timer2.Enabled = False
		Timer10.Enabled = False
		' Command6 is enabled again after every reset.
		Command6.Enabled = True
		' FromOle reads OriginalColor, &HFFFF, as red 255, green 255, blue 0, which gives yellow.
		Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(OriginalColor)
		Label33.ForeColor = System.Drawing.ColorTranslator.FromOle(OriginalColor)
		
		' OldBlu and OldRed go back to 0 along with the scores.
		VAR_GLOB.OldBlu = 0
		VAR_GLOB.OldRed = 0
		
		' The two MScr labels get the same colour as Label2 and Label33 above. After that, every
		' listed MScr score and counter label is set to "0" and the listed extra labels are
		' hidden.
		MScr.Label1.ForeColor = System.Drawing.ColorTranslator.FromOle(OriginalColor)
		MScr.Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(OriginalColor)
		MScr.Label6.Text = "0"
		MScr.Label7.Text = "0"
		MScr.Label8.Text = "0"
		MScr.Label9.Text = "0"
		MScr.Label10.Text = "0"
		MScr.Label11.Text = "0"
		MScr.Label14.Text = "0"
		MScr.Label15.Text = "0"
		MScr.Label16.Text = "0"
		MScr.Label25.Text = "0"
		MScr.Label28.Text = "0"
		MScr.Label21.Visible = False
		MScr.Label31.Visible = False
		MScr.Label32.Visible = False
		MScr.Label33.Visible = False
		MScr.Label34.Visible = False
		' The second scoreboard is shown again only when DualHead is set. Its labels are reset
		' either way.
		If VAR_GLOB.DualHead Then MScr.Show()
		
		' During a golden point the round counter and the competitor names are kept. Only a normal
		' reset puts them back to defaults.
		If VAR_GLOB.GoldenPoint = False Then
			' The round goes back to 0, and NumericUpDown8 is updated to match.
			VAR_GLOB.round = 0
			NumericUpDown8.Value = VAR_GLOB.round
			' Only Italian (0) and English (1) write default names. Other Lingua values leave
			' TextBox7, TextBox8 and TextBox11 as they were.
			Select Case VAR_GLOB.Lingua
				Case 3 'Francese
					
				Case 4
					
				Case 0 'Italiano
					TextBox7.Text = "Atleta Blu"
					TextBox8.Text = "Atleta Rosso"
					TextBox11.Text = "Nessuna"
				Case 1 'inglese
					TextBox7.Text = "Blu Competitor"
					TextBox8.Text = "Red Competitor"
					TextBox11.Text = "Void"
				Case 2
					
			End Select
		End If
		' These three flags are cleared at the very end, after MScr has been shown again and the
		' names have been reset.
		VAR_GLOB.TempoValido = False
		VAR_GLOB.ModoTest = False
		VAR_GLOB.Riconnette = False
		
	End Sub
End Class
