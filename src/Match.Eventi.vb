Partial Friend Class Match
	Inherits System.Windows.Forms.Form

	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Frame8 As System.Windows.Forms.GroupBox
	Public WithEvents Command13 As System.Windows.Forms.Button
	Public WithEvents Command17 As System.Windows.Forms.Button
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Timer3 As System.Windows.Forms.Timer
	Public WithEvents Command9 As System.Windows.Forms.Button
	Public WithEvents Command8 As System.Windows.Forms.Button
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox

	''' <summary>
	''' Prepares the console from the loaded settings, then opens the connection phase: the listener
	''' starts, TimerServer1 accepts devices and TimerServer2 waits for each judge's handshake.
	''' Command6 stays disabled until that handshake check passes for every configured judge.
	''' </summary>
	Private Sub Match_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Me.CenterToScreen()

		Dim al_des As String
		Dim mess1 As String
		' Only Lingua 0 and 1 are handled. Any other value keeps the designer captions and leaves
		' al_des and mess1 as Nothing, so the connection prompt at the end is empty.
		Select Case Lingua

			Case 0
				Me.Frame1.Text = "Incontro e Categoria"
				Me.Frame2.Text = "Tempo"
				Me.Frame3.Text = "Campo"

				Me.GroupBox2.Text = "Arb.sedia 2"
				Me.GroupBox1.Text = "Arb.sedia 1"
				Me.Frame8.Text = "Note"
				Me.GroupBox3.Text = "Arb.sedia 3"
				Me.GroupBox4.Text = "Arb.sedia 4"
				Me.Label4.Text = "N°progr.match"
				Me.Label25.Text = "F10 congela"
				Me.Label31.Text = "Tempo Scaduto"

				Me.TextBox9.Text = "Categoria"

				Me.TextBox7.Text = "Atleta Blu"
				Me.TextBox8.Text = "Atleta Rosso"
				Me.TextBox5.Text = "Sig.Arbitro Centrale"
				Me.TextBox1.Text = "Sig.Arb.sedia 1"
				Me.TextBox2.Text = "Sig.Arb.sedia 2"
				Me.TextBox3.Text = "Sig.Arb.sedia 3"
				Me.TextBox4.Text = "Sig.Arb.sedia 4"
				Me.TextBox11.Text = "Nessuna"
				Me.Command1.Text = "&Esci"
				Me.Command4.Text = "Zero"
				Me.BT_newMatch.Text = "Nuovo Match"
				Me.Command6.Text = "&Inizio Round"
				Me.Command8.Text = "Punto Conteggio"
				Me.Command9.Text = "Punto Conteggio"
				Me.Command11.Text = "Fine Match"
				Me.Command12.Text = "Fine Round"
				Me.Command13.Text = "Report"
				Me.Command14.Text = "Zero"
				Me.Command19.Text = "Zero"
				al_des = "Effettuare PRIMA il collegamento del SERVER DATI ESTERNO poi di tutti i dispositivi degli UdG"
				mess1 = "Effettuare i collegamento di tutti i dispositivi degli UdG"
			Case 1
				Me.Frame1.Text = "Match & Category"
				Me.Frame2.Text = "Time"
				Me.Frame3.Text = "Court"

				Me.GroupBox2.Text = "Corner Judge 2"
				Me.GroupBox1.Text = "Corner Judge 1"
				Me.Frame8.Text = "Notes"
				Me.GroupBox3.Text = "Corner Judge 3"
				Me.GroupBox4.Text = "Corner Judge 4"
				Me.Label4.Text = "N°.match"
				Me.Label25.Text = "F10 frezee"
				Me.Label31.Text = "Time Elapsed"


				Me.TextBox9.Text = "Category"

				Me.TextBox7.Text = "Blu Competitor"
				Me.TextBox8.Text = "Red Competitor"
				Me.TextBox5.Text = "Referee Name"
				Me.TextBox1.Text = "Judge 1 name"
				Me.TextBox2.Text = "Judge 2 name"
				Me.TextBox3.Text = "Judge 3 name"
				Me.TextBox4.Text = "Judge 4 name"
				Me.TextBox11.Text = "Void"
				Me.Command1.Text = "&Exit"
				Me.Command4.Text = "reset"
				Me.BT_newMatch.Text = "New Match"
				Me.Command6.Text = "Start Round"
				Me.Command8.Text = "Countdown Point"
				Me.Command9.Text = "Countdown Point"
				Me.Command11.Text = "End Match"
				Me.Command12.Text = "End Round"
				Me.Command13.Text = "Report"
				Me.Command14.Text = "reset"
				Me.Command19.Text = "reset"
				al_des = "Please connect now the Data Server and after connect the referees devices"
				mess1 = "Please connect all the referees devices"
		End Select
		Dim c As System.Drawing.Point
		' Hides the panels of judges beyond NumArb and places GroupBox1 at Y 315: X 155 with one
		' or three judges, X 8 with two or four. Any other NumArb matches no case, so c stays at
		' 0,0 and GroupBox1 moves to the form's top-left corner.
		Select Case NumArb
			Case 1
				Me.GroupBox2.Visible = False
				Me.GroupBox3.Visible = False
				Me.GroupBox4.Visible = False
				c.Y = 315
				c.X = 155
			Case 2
				Me.GroupBox3.Visible = False
				Me.GroupBox4.Visible = False
				c.Y = 315
				c.X = 8
			Case 3
				Me.GroupBox4.Visible = False
				c.Y = 315
				c.X = 155
			Case 4
				Me.GroupBox1.Visible = True
				Me.GroupBox2.Visible = True
				Me.GroupBox3.Visible = True
				Me.GroupBox4.Visible = True
				c.Y = 315
				c.X = 8
		End Select
		Me.GroupBox1.Location = c
		If EnPuntoCont Then
			Me.Command8.Visible = True
			Me.Command9.Visible = True
			Me.Label7.Visible = True
			Me.Label26.Visible = True
		Else
			Me.Command8.Visible = False
			Me.Command9.Visible = False
			Me.Label7.Visible = False
			Me.Label26.Visible = False
		End If
		' Setting Value raises NumericUpDown7_ValueChanged when the number differs, which writes
		' it back to Nincontro and to the second screen. A number outside the control's range
		' throws.
		Me.NumericUpDown7.Value = Nincontro
		' With DualHead the second screen opens now, and Command17, which would open it by hand,
		' is disabled.
		If DualHead Then
			Me.Command17.Enabled = False
			MScr.Show()
		Else
			Me.Command17.Enabled = True
		End If
		' KeyPreview lets Match_KeyDown see F2, F3 and F10 even when a child control has focus.
		Me.KeyPreview = True
		azzera()
		' Round start and new match stay off until the judges connect. TimerServer2 re-enables
		' Command6 once every configured judge has sent its handshake.
		Me.Command6.Enabled = False
		Me.BT_newMatch.Enabled = False
		' The listener must be started before TimerServer1 runs, because its tick polls Pending on
		' it.
		servitore = New System.Net.Sockets.TcpListener(localAddr, Porta)
		servitore.Start()
		Me.TextBox6.Text = Me.TextBox6.Text & "Server avviato!" & vbCr & vbLf
		If Enable_socket_dati_esterni Then
			MsgBox(al_des)
		Else
			MsgBox(mess1)
		End If
		Me.TimerServer1.Start()
	End Sub

	''' <summary>
	''' Drives the match. Each tick first moves received bytes into DatiLetti and then scores them
	''' through GestisceRX, so judge input is processed only while Timer1 runs. Time advances when
	''' the system clock's second changes, not by counting ticks. decimi only counts ticks within
	''' the current second and is reset to 0 at each change.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim min2 As Short
		Dim sec2 As Short
		Dim al_fine_time As String = ""
		Dim al_fine_risposo As String = ""
		Select Case Lingua
			Case 0
				al_fine_time = "Tempo scaduto"
				al_fine_risposo = "Fine riposo"
			Case 1
				al_fine_time = "Time elapsed"
				al_fine_risposo = "Rest time elapsed"
		End Select


		LeggiDatiAdroid()
		GestisceRX()
		decimi = decimi + 1
		If decimi >= 10 Then decimi = 0
		' Each change of the wall-clock second adds exactly one second however long the UI thread
		' was busy, so a stall that spans several seconds counts as one.
		sec_now = Second(TimeOfDay)
		If sec_now <> sec_old Then
			decimi = 0
			sec_old = sec_now
			secondi = secondi + 1
			If secondi >= 60 Then
				secondi = 0
				minuti = minuti + 1
			End If
			' Timedown shows the time left rather than the time elapsed. For example, with Durata
			' 120 after 0:10, temp is 110, min2 is Int(110 / 60) = 1 and sec2 is 110 - 60 = 50,
			' shown as 1:50.
			If Timedown Then
				Dim temp As Short = Durata - (minuti * 60 + secondi)
				min2 = Int(temp / 60)
				sec2 = temp - min2 * 60
			Else
				min2 = minuti : sec2 = secondi
			End If
			Me.Label20.Text = sec2
			Me.Label21.Text = min2
			MScr.Label14.Text = Str$(round)
			MScr.Label15.Text = Str$(min2)
			MScr.Label16.Text = Str$(sec2)
			' Rest and round are told apart only by comparing Durata with Durata_riposo. Equal
			' means a rest, which just stops Timer1; otherwise Fine_round ends the round. Either
			' way three beeps sound and Label24 shows the end text.
			If minuti * 60 + secondi >= Durata Then
				If Durata = Durata_riposo Then
					Me.Timer1.Enabled = False
					Me.Label24.Text = al_fine_risposo
				Else
					Fine_round()
					Me.Label24.Text = al_fine_time
				End If
				Beep() : Beep() : Beep()
				Me.Label24.Visible = True
			End If
		End If
	End Sub

	''' <summary>
	''' Flashes four labels by swapping them between OriginalColor and AlternateColor. The current
	''' colour of MScr.Label1 decides the direction, so any colour other than AlternateColor turns
	''' all four to AlternateColor on this tick. StopFlash disables this timer and resets the
	''' colours.
	''' </summary>
	Private Sub Timer10_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer10.Tick
		If (ColorTranslator.ToOle(MScr.Label1.ForeColor) = AlternateColor) Then
			MScr.Label1.ForeColor = ColorTranslator.FromOle(OriginalColor)
			MScr.Label2.ForeColor = ColorTranslator.FromOle(OriginalColor)
			Me.Label2.ForeColor = ColorTranslator.FromOle(OriginalColor)
			Me.Label33.ForeColor = ColorTranslator.FromOle(OriginalColor)
		Else
			MScr.Label1.ForeColor = ColorTranslator.FromOle(AlternateColor)
			MScr.Label2.ForeColor = ColorTranslator.FromOle(AlternateColor)
			Me.Label2.ForeColor = ColorTranslator.FromOle(AlternateColor)
			Me.Label33.ForeColor = ColorTranslator.FromOle(AlternateColor)
		End If
	End Sub

	''' <summary>
	''' Pause counter: each tick beeps and adds one to secondi_pausa, shown in Label19, and to
	''' TempoPerso, which Timer4 also increases. Command14 resets secondi_pausa but not TempoPerso.
	''' </summary>
	Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
		Beep()
		secondi_pausa = secondi_pausa + 1
		Me.Label19.Text = secondi_pausa
		TempoPerso = TempoPerso + 1
	End Sub

	''' <summary>
	''' One-shot timer. It returns the one- and two-point press counters from the yellow set by
	''' GestisceRX to black, hides the four judge indicators on the second screen and disables
	''' itself. VisUdgAct sets its interval from Durata_pulsanti and starts it on each press while
	''' showUdG is on.
	''' </summary>
	Private Sub Timer3_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer3.Tick
		Me.Label30.ForeColor = Color.Black
		Me.Label32.ForeColor = Color.Black
		Me.Label34.ForeColor = Color.Black
		Me.Label35.ForeColor = Color.Black
		Me.Label36.ForeColor = Color.Black
		Me.Label37.ForeColor = Color.Black
		Me.Label38.ForeColor = Color.Black
		Me.Label39.ForeColor = Color.Black
		Me.Label40.ForeColor = Color.Black
		Me.Label41.ForeColor = Color.Black
		Me.Label42.ForeColor = Color.Black
		Me.Label43.ForeColor = Color.Black
		Me.Label44.ForeColor = Color.Black
		Me.Label45.ForeColor = Color.Black
		Me.Label46.ForeColor = Color.Black
		Me.Label47.ForeColor = Color.Black

		MScr.Label31.Visible = False
		MScr.Label32.Visible = False
		MScr.Label33.Visible = False
		MScr.Label34.Visible = False
		Me.Timer3.Enabled = False
	End Sub

	''' <summary>
	''' The counter lives in Label8's text: Val reads it back, with an empty text read as 0, and
	''' Str$ writes it with a leading space. From 60 on, Label31 shows the time-up text. Command18
	''' and Command20 start and stop this timer, and Command19 resets it.
	''' </summary>
	Private Sub Timer4_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer4.Tick
		Beep()
		Dim sec3 As Short = Val(Me.Label8.Text) + 1
		Me.Label8.Text = Str$(sec3)
		TempoPerso = TempoPerso + 1

		If sec3 >= 60 Then Me.Label31.Visible = True
	End Sub

	''' <summary>
	''' Ends the agreement window for blue one-point presses: any press that the other judges did
	''' not match before this tick is discarded. GestisceRX enables this timer on each such press.
	''' The loop clears indices 0 to 4.
	''' </summary>
	Private Sub Timer5_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer5.Tick
		Dim a As Short
		For a = 0 To 4
			Blu1(a) = 0
		Next a
		Me.Timer5.Enabled = False
	End Sub

	''' <summary>
	''' Same as Timer5, for Red1, the red one-point presses.
	''' </summary>
	Private Sub Timer7_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer7.Tick
		Dim a As Short
		For a = 0 To 4
			Red1(a) = 0
		Next a
		Me.Timer7.Enabled = False
	End Sub

	''' <summary>
	''' Same as Timer5, for Blu2, the blue two-point presses.
	''' </summary>
	Private Sub Timer8_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer8.Tick
		Dim a As Short
		For a = 0 To 4
			Blu2(a) = 0
		Next a
		Me.Timer8.Enabled = False
	End Sub

	''' <summary>
	''' Same as Timer5, for Red2, the red two-point presses.
	''' </summary>
	Private Sub Timer9_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer9.Tick
		Dim a As Short
		For a = 0 To 4
			Red2(a) = 0
		Next a
		Me.Timer9.Enabled = False
	End Sub

	''' <summary>
	''' Keeps Nincontro and the second screen's match number in step with the control. Match_Load
	''' sets the control from the configured Nincontro.
	''' </summary>
	Private Sub NumericUpDown7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown7.ValueChanged
		Nincontro = NumericUpDown7.Value
		MScr.Label20.Text = Nincontro
	End Sub

	''' <summary>
	''' round is also the value Timer1 shows on the second screen and InviaDatiEXT sends.
	''' </summary>
	Private Sub NumericUpDown8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown8.ValueChanged
		round = NumericUpDown8.Value
	End Sub

	''' <summary>
	''' NumericUpDown1 to 3 feed VariaBlu with indices 0 to 2, and NumericUpDown4 to 6 feed
	''' VariaRosso with the same indices.
	''' </summary>
	Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged
		VariaBlu(2, NumericUpDown3.Value)
	End Sub

	Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged
		VariaRosso(0, NumericUpDown4.Value)
	End Sub

	Private Sub NumericUpDown5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown5.ValueChanged
		VariaRosso(1, NumericUpDown5.Value)
	End Sub

	Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
		VariaBlu(0, NumericUpDown1.Value)
	End Sub

	Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
		VariaBlu(1, NumericUpDown2.Value)
	End Sub

	Private Sub NumericUpDown6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown6.ValueChanged
		VariaRosso(2, NumericUpDown6.Value)
	End Sub

	''' <summary>
	''' The names and category typed here are copied to the second screen as they change. The
	''' category is also kept in Categoria.
	''' </summary>
	Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
		MScr.Label4.Text = TextBox7.Text
	End Sub

	Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
		MScr.Label5.Text = TextBox8.Text
	End Sub

	Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
		Categoria = TextBox9.Text
		MScr.Label17.Text = Categoria
	End Sub

	Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
		MScr.Label21.Text = TextBox10.Text
	End Sub

	''' <summary>
	''' Collects every byte waiting on each connection, decodes each batch as UTF-8 and appends the
	''' text to DatiLetti for GestisceRX and to the TextBox6 log. cliente and flusso are parallel
	''' arrays: flusso(i) is the stream of cliente(i).
	''' </summary>
	Private Sub LeggiDatiAdroid()
		Dim dati As String = ""
		Dim i As Integer
		' UBound of an empty array is -1, so with no connections the loop does nothing.
		' TimerServer2 reads the same streams, so while it also runs, each byte goes to whichever
		' tick reads it first.
		For i = 0 To UBound(cliente)
			If cliente(i).Available > 0 Then
				Dim dime2(cliente(i).Available - 1) As Byte
				flusso(i).Read(dime2, 0, dime2.Length)
				Dim elabora As String = System.Text.Encoding.UTF8.GetString(dime2)
				dati = dati & elabora
			End If
		Next

		' After a reconnection is confirmed, the first batch read here is logged but not scored.
		' The flag then clears, so later batches are scored again.
		If Not Riconnette Then
			DatiLetti = DatiLetti & dati
		Else
			Riconnette = False
		End If

		Me.TextBox6.Text = Me.TextBox6.Text & dati

		' The log is emptied once it passes 5000 characters, so it cannot grow without limit.
		If Me.TextBox6.Text.Length > 5000 Then Me.TextBox6.Text = ""

	End Sub

	''' <summary>
	''' Same as Timer5, for Blu3, the blue three-point presses.
	''' </summary>
	Private Sub Timer13_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer13.Tick
		Dim a As Short
		For a = 0 To 4
			Blu3(a) = 0
		Next a
		Me.Timer13.Enabled = False
	End Sub

	''' <summary>
	''' Same as Timer5, for Red3, the red three-point presses.
	''' </summary>
	Private Sub Timer14_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer14.Tick
		Dim a As Short
		For a = 0 To 4
			Red3(a) = 0
		Next a
		Me.Timer14.Enabled = False
	End Sub

	''' <summary>
	''' Accepts at most one waiting connection per tick and grows cliente and flusso together, so
	''' their indices stay matched. The arrays only grow here, so a device that reconnects gets a
	''' new slot at the end. Starting TimerServer2 lets the new device's handshake be read.
	''' </summary>
	Private Sub TimerServer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerServer1.Tick
		If servitore.Pending Then
			Array.Resize(cliente, cliente.Length + 1)
			cliente(cliente.Length - 1) = servitore.AcceptTcpClient
			Array.Resize(flusso, flusso.Length + 1)
			flusso(flusso.Length - 1) = cliente(cliente.Length - 1).GetStream
			Me.TimerServer2.Start()
			Me.TextBox6.Text = Me.TextBox6.Text & "/UdG/"
		End If
	End Sub

	''' <summary>
	''' Reads handshakes by comparing the first three characters of each batch with the judge and
	''' server codes. A judge's panel turns light green, and its message shows only the first time.
	''' COD_SERVER_DE stores the connection's index in ServerIndex, which InviaDatiEXT uses to
	''' choose where the score messages go.
	''' </summary>
	Private Sub TimerServer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerServer2.Tick
		Dim i As Integer
		For i = 0 To UBound(cliente)
			If cliente(i).Available > 0 Then
				Dim dime2(cliente(i).Available - 1) As Byte
				flusso(i).Read(dime2, 0, dime2.Length)
				Dim elabora As String = System.Text.Encoding.UTF8.GetString(dime2)
				Select Case Mid(elabora, 1, 3)
					Case COD_A1_OK
						If Me.GroupBox1.BackColor <> Color.LightGreen Then Me.GroupBox1.BackColor = Color.LightGreen : MsgBox("Arbitro 1 OK")
					Case COD_A2_OK
						If Me.GroupBox2.BackColor <> Color.LightGreen Then Me.GroupBox2.BackColor = Color.LightGreen : MsgBox("Arbitro 2 OK")
					Case COD_A3_OK
						If Me.GroupBox3.BackColor <> Color.LightGreen Then Me.GroupBox3.BackColor = Color.LightGreen : MsgBox("Arbitro 3 OK")
					Case COD_A4_OK
						If Me.GroupBox4.BackColor <> Color.LightGreen Then Me.GroupBox4.BackColor = Color.LightGreen : MsgBox("Arbitro 4 OK")
					Case COD_SERVER_DE
						ServerIndex = i
						MsgBox("Server Esterno gestione Dati OK")
					Case Else
						MsgBox("Errore riconoscimento arbitro")
				End Select
				' Connection is complete once the panels of judges 1 to NumArb are all light
				' green; Command6 is then enabled and both server timers stop. The external server
				' is not part of this condition, and a NumArb outside 1 to 4 never meets it. After
				' a reconnection, the judge's new handshake turns its orange panel green, and this
				' check stops the timers again.
				If (NumArb = 1 And Me.GroupBox1.BackColor = Color.LightGreen) Or (NumArb = 2 And Me.GroupBox1.BackColor = Color.LightGreen And Me.GroupBox2.BackColor = Color.LightGreen) Or (NumArb = 3 And Me.GroupBox1.BackColor = Color.LightGreen And Me.GroupBox2.BackColor = Color.LightGreen And Me.GroupBox3.BackColor = Color.LightGreen) Or (NumArb = 4 And Me.GroupBox1.BackColor = Color.LightGreen And Me.GroupBox2.BackColor = Color.LightGreen And Me.GroupBox3.BackColor = Color.LightGreen And Me.GroupBox4.BackColor = Color.LightGreen) Then
					Me.Command6.Enabled = True
					Me.TimerServer1.Stop()
					Me.TimerServer2.Stop()
					MsgBox("Tutti gli arbitri sono connessi")
				End If
			End If
		Next

	End Sub

	''' <summary>
	''' Heartbeat check. GestisceRX sets UdgOK(n) when judge n's OK code arrives, and this tick
	''' clears all four afterwards, so each judge must send one code in every interval. A judge that
	''' misses turns orange and raises the reconnection prompt once; it is asked again only after
	''' its panel has turned green. Judge 1 is checked whatever NumArb is.
	''' </summary>
	Private Sub TimerUdG_OK_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerUdG_OK.Tick
		Dim i As Integer
		If Not UdgOK(1) And Me.GroupBox1.BackColor <> Color.Orange Then Me.GroupBox1.BackColor = Color.Orange : MsgBox("Problema Udg.1") : Riconnette_UdG()
		If Not UdgOK(2) And NumArb > 1 And Me.GroupBox2.BackColor <> Color.Orange Then Me.GroupBox2.BackColor = Color.Orange : MsgBox("Problema Udg.2") : Riconnette_UdG()
		If Not UdgOK(3) And NumArb > 2 And Me.GroupBox3.BackColor <> Color.Orange Then Me.GroupBox3.BackColor = Color.Orange : MsgBox("Problema Udg.3") : Riconnette_UdG()
		If Not UdgOK(4) And NumArb > 3 And Me.GroupBox4.BackColor <> Color.Orange Then Me.GroupBox4.BackColor = Color.Orange : MsgBox("Problema Udg.4") : Riconnette_UdG()
		For i = 1 To 4
			UdgOK(i) = False
		Next

	End Sub

	''' <summary>
	''' Asks whether to reconnect. On yes the clock stops, Riconnette makes LeggiDatiAdroid drop its
	''' next batch, and TimerServer1 restarts to accept the device's new connection. On no nothing
	''' changes and the panel stays orange.
	''' </summary>
	Private Sub Riconnette_UdG()
		Dim al_messaggio As String = ""
		Dim resp, stile As String
		Dim str_tit As String = ""
		resp = ""
		stile = ""
		Select Case Lingua
			Case 0
				al_messaggio = "Vuoi Riconettere un arbitro ?"
				stile = vbYesNo + vbDefaultButton2 + vbQuestion
				str_tit = "Connette arbitri"
			Case 1
				al_messaggio = "Do you re-connect corner judge ?"
				stile = vbYesNo + vbDefaultButton2 + vbQuestion
				str_tit = "Connection"
		End Select

		' stile and resp are strings, so the style reaches MsgBox as the text of its number and
		' the result comes back the same way. Comparing with CStr(vbYes) matches that form.
		resp = MsgBox(al_messaggio, stile, str_tit)
		If resp = CStr(vbYes) Then
			Stop_time()
			MsgBox("Ricorda di fare ripartire il timer dopo la riconnessione")
			Riconnette = True
			Me.TimerServer1.Start()
		End If
	End Sub

	''' <summary>
	''' Conteggio is true only while this punto_blu call runs. Label7 counts the counting points
	''' given to blue.
	''' </summary>
	Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
		Conteggio = True
		punto_blu()
		Conteggio = False
		Me.Label7.Text = Val(Me.Label7.Text) + 1
	End Sub

	''' <summary>
	''' Same as Command8, for red, counted in Label26.
	''' </summary>
	Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
		Conteggio = True
		punto_rosso()
		Conteggio = False
		Me.Label26.Text = Val(Me.Label26.Text) + 1
	End Sub

	Private Sub Command13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command13.Click
		MemoMatch()
		Report.ShowDialog()
	End Sub

	Private Sub Command17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command17.Click
		MScr.Show()
	End Sub

	''' <summary>
	''' Key presses reach this handler only because KeyPreview is set in Match_Load. F2 and F3 stop
	''' and start the clock like Command2 and Command3, and F10 toggles ModoTest, which Label25
	''' captions as the freeze key.
	''' </summary>
	Private Sub Match_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Select Case eventArgs.KeyCode
			Case Keys.F2
				Stop_time()
			Case Keys.F3
				Start_time()
			Case Keys.F10
				ModoTest = Not ModoTest
		End Select
	End Sub

End Class
