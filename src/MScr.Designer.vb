''' <summary>
''' The public scoreboard: a second window that shows the score, the clock and the names. Match
''' writes its labels through the default instance, MScr.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MScr
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Label28 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.Label33 = New System.Windows.Forms.Label
		Me.Label34 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'Label20
		'
		Me.Label20.Location = New System.Drawing.Point(10, 10)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(110, 40)
		Me.Label20.Text = "0"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label17
		'
		Me.Label17.Location = New System.Drawing.Point(130, 10)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(540, 40)
		Me.Label17.Text = ""
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label14
		'
		Me.Label14.Location = New System.Drawing.Point(680, 10)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(110, 40)
		Me.Label14.Text = "0"
		Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.MediumBlue
		Me.Label4.Location = New System.Drawing.Point(10, 55)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(385, 45)
		Me.Label4.Text = ""
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Firebrick
		Me.Label5.Location = New System.Drawing.Point(405, 55)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(385, 45)
		Me.Label5.Text = ""
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.MediumBlue
		Me.Label1.Font = New System.Drawing.Font("Arial", 110!, System.Drawing.FontStyle.Bold)
		Me.Label1.ForeColor = System.Drawing.Color.Yellow
		Me.Label1.Location = New System.Drawing.Point(10, 100)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(385, 220)
		Me.Label1.Text = "0"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Firebrick
		Me.Label2.Font = New System.Drawing.Font("Arial", 110!, System.Drawing.FontStyle.Bold)
		Me.Label2.ForeColor = System.Drawing.Color.Yellow
		Me.Label2.Location = New System.Drawing.Point(405, 100)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(385, 220)
		Me.Label2.Text = "0"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label30
		'
		Me.Label30.ForeColor = System.Drawing.Color.Yellow
		Me.Label30.Visible = False
		Me.Label30.Location = New System.Drawing.Point(10, 330)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(40, 50)
		Me.Label30.Text = "½"
		Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(55, 330)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(110, 50)
		Me.Label6.Text = "0"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(170, 330)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(110, 50)
		Me.Label7.Text = "0"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(285, 330)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(110, 50)
		Me.Label8.Text = "0"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label9
		'
		Me.Label9.Location = New System.Drawing.Point(405, 330)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(110, 50)
		Me.Label9.Text = "0"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label10
		'
		Me.Label10.Location = New System.Drawing.Point(520, 330)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(110, 50)
		Me.Label10.Text = "0"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label11
		'
		Me.Label11.Location = New System.Drawing.Point(635, 330)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(110, 50)
		Me.Label11.Text = "0"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label29
		'
		Me.Label29.ForeColor = System.Drawing.Color.Yellow
		Me.Label29.Visible = False
		Me.Label29.Location = New System.Drawing.Point(750, 330)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(40, 50)
		Me.Label29.Text = "½"
		Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label28
		'
		Me.Label28.Location = New System.Drawing.Point(10, 390)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(385, 50)
		Me.Label28.Text = "0"
		Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label25
		'
		Me.Label25.Location = New System.Drawing.Point(405, 390)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(385, 50)
		Me.Label25.Text = "0"
		Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label15
		'
		Me.Label15.Font = New System.Drawing.Font("Arial", 48!, System.Drawing.FontStyle.Bold)
		Me.Label15.Location = New System.Drawing.Point(200, 450)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(190, 80)
		Me.Label15.Text = "0"
		Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label16
		'
		Me.Label16.Font = New System.Drawing.Font("Arial", 48!, System.Drawing.FontStyle.Bold)
		Me.Label16.Location = New System.Drawing.Point(410, 450)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(190, 80)
		Me.Label16.Text = "0"
		Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label31
		'
		Me.Label31.BackColor = System.Drawing.Color.Yellow
		Me.Label31.ForeColor = System.Drawing.Color.Black
		Me.Label31.Visible = False
		Me.Label31.Location = New System.Drawing.Point(10, 545)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(40, 45)
		Me.Label31.Text = "1"
		Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label32
		'
		Me.Label32.BackColor = System.Drawing.Color.Yellow
		Me.Label32.ForeColor = System.Drawing.Color.Black
		Me.Label32.Visible = False
		Me.Label32.Location = New System.Drawing.Point(60, 545)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(40, 45)
		Me.Label32.Text = "2"
		Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.Color.Yellow
		Me.Label33.ForeColor = System.Drawing.Color.Black
		Me.Label33.Visible = False
		Me.Label33.Location = New System.Drawing.Point(110, 545)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(40, 45)
		Me.Label33.Text = "3"
		Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.Color.Yellow
		Me.Label34.ForeColor = System.Drawing.Color.Black
		Me.Label34.Visible = False
		Me.Label34.Location = New System.Drawing.Point(160, 545)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(40, 45)
		Me.Label34.Text = "4"
		Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label21
		'
		Me.Label21.ForeColor = System.Drawing.Color.Yellow
		Me.Label21.Visible = False
		Me.Label21.Location = New System.Drawing.Point(220, 545)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(570, 45)
		Me.Label21.Text = ""
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'MScr
		'
		Me.BackColor = System.Drawing.Color.Black
		Me.ClientSize = New System.Drawing.Size(800, 600)
		Me.Controls.Add(Me.Label20)
		Me.Controls.Add(Me.Label17)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label30)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label29)
		Me.Controls.Add(Me.Label28)
		Me.Controls.Add(Me.Label25)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Label31)
		Me.Controls.Add(Me.Label32)
		Me.Controls.Add(Me.Label33)
		Me.Controls.Add(Me.Label34)
		Me.Controls.Add(Me.Label21)
		Me.Font = New System.Drawing.Font("Arial", 20!, System.Drawing.FontStyle.Bold)
		Me.ForeColor = System.Drawing.Color.White
		Me.Name = "MScr"
		Me.Text = "Tabellone"
		Me.ResumeLayout(False)
	End Sub
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents Label25 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents Label34 As System.Windows.Forms.Label
	Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
