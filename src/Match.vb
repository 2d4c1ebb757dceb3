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
	Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
	Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
	Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
	Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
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
	Friend WithEvents Timer13 As System.Windows.Forms.Timer
	Friend WithEvents Timer14 As System.Windows.Forms.Timer
	Friend WithEvents Label_A1B3 As System.Windows.Forms.Label
	Friend WithEvents Label_A4B3 As System.Windows.Forms.Label
	Friend WithEvents Label_A3B3 As System.Windows.Forms.Label
	Friend WithEvents Label_A2B3 As System.Windows.Forms.Label
	Friend WithEvents Label_A4R3 As System.Windows.Forms.Label
	Friend WithEvents Label_A3R3 As System.Windows.Forms.Label
	Friend WithEvents Label_A2R3 As System.Windows.Forms.Label
	Friend WithEvents Label_A1R3 As System.Windows.Forms.Label
	Friend WithEvents Label24 As System.Windows.Forms.Label
	Friend WithEvents TimerServer1 As System.Windows.Forms.Timer
	Friend WithEvents TimerServer2 As System.Windows.Forms.Timer
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents TimerUdG_OK As System.Windows.Forms.Timer
	
	''' <summary>
	''' Starts Timer10 at 500 ms. azzera stops it.
	''' </summary>
	Public Sub FlashBig()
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
		
		VAR_GLOB.Amm_blu = VAR_GLOB.Amm_blu + PiuMeno
		' The new count must lie inside the control's Minimum and Maximum, or the assignment
		' throws after Amm_blu has already changed.
		NumericUpDown3.Value = CDec(VAR_GLOB.Amm_blu)
		CalcolaBluRosso()
		MScr.Label7.Text = CStr(VAR_GLOB.Amm_blu)
		MScr.Label30.Visible = True
		' Shows MScr.Label30 only while the blue warning count is odd. Halving an even count gives
		' a whole number equal to its Int, so 2 hides the label, while 3 gives 1.5 against 1 and
		' shows it.
		If ((Int(VAR_GLOB.Amm_blu * 0.5)) = (VAR_GLOB.Amm_blu * 0.5)) Then
			MScr.Label30.Visible = False
		End If
		
		
		TempoEvento(MessaggioTimer & NumericUpDown3.Value)
		
		FineAnticipata()
		
	End Sub
	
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
		
		VAR_GLOB.Amm_rosso = VAR_GLOB.Amm_rosso + PiuMeno
		' The new count must lie inside the control's Minimum and Maximum, or the assignment
		' throws after Amm_rosso has already changed.
		NumericUpDown6.Value = CDec(VAR_GLOB.Amm_rosso)
		Call CalcolaBluRosso()
		MScr.Label10.Text = CStr(VAR_GLOB.Amm_rosso)
		MScr.Label29.Visible = True
		' Same parity rule for red: MScr.Label29 is visible only while Amm_rosso is odd, so 1 or 3
		' shows it and 0 or 2 hides it.
		If ((Int(VAR_GLOB.Amm_rosso * 0.5)) = (VAR_GLOB.Amm_rosso * 0.5)) Then
			MScr.Label29.Visible = False
		End If
		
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
				VAR_GLOB.Punti_rosso = IncDec
				MScr.Label9.Text = CStr(VAR_GLOB.Punti_rosso)
				TempoEvento("Red->" & CStr(VAR_GLOB.Punti_rosso))
			Case 1 'dp
				VAR_GLOB.Dedp_rosso = IncDec
				MScr.Label11.Text = CStr(VAR_GLOB.Dedp_rosso)
				TempoEvento("Ded.Red" & CStr(VAR_GLOB.Dedp_rosso))
			Case 2 'am
				' Ammonizione_Rosso adds its argument, so the absolute value in IncDec becomes a
				' delta. With Amm_rosso at 2 and IncDec at 3, PiuMeno is 1.
				PiuMeno = IncDec - VAR_GLOB.Amm_rosso
				Ammonizione_Rosso(PiuMeno)
		End Select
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
		
		Select Case Index
			Case 0 're
				VAR_GLOB.Punti_blu = IncDec
				MScr.Label6.Text = CStr(VAR_GLOB.Punti_blu)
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
		
		VAR_GLOB.Sel = 0
		TextBox6.Text = ""
		Label2.Text = "0"
		Label33.Text = "0"
		Label7.Text = "0"
		Label26.Text = "0"
		Label27.Text = "0"
		Label28.Text = "0"
		Label8.Text = "0"
		Label31.Visible = False
		VAR_GLOB.flag = False
		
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
		
		Label6.Visible = False
		Label13.Visible = False
		Label17.Visible = False
		Label18.Visible = False
		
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
		
		VAR_GLOB.Punti_blu = 0
		VAR_GLOB.Punti_rosso = 0
		
		VAR_GLOB.TotaleBlu = 0
		VAR_GLOB.TotaleRosso = 0
		
		VAR_GLOB.Amm_blu = 0
		VAR_GLOB.Amm_rosso = 0
		VAR_GLOB.Dedp_blu = 0
		VAR_GLOB.Dedp_rosso = 0
		VAR_GLOB.Delta = 0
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
		NumericUpDown1.Value = 0
		NumericUpDown2.Value = 0
		NumericUpDown3.Value = 0
		NumericUpDown4.Value = 0
		NumericUpDown5.Value = 0
		NumericUpDown6.Value = 0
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
		Command6.Enabled = True
		' FromOle reads &HFFFF as red 255, green 255, blue 0, which gives yellow.
		Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFFFF)
		Label33.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFFFF)
		
		VAR_GLOB.OldBlu = 0
		VAR_GLOB.OldRed = 0
		
		MScr.Label1.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFFFF)
		MScr.Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(&HFFFF)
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
			VAR_GLOB.round = 0
			NumericUpDown8.Value = CDec(VAR_GLOB.round)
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
		VAR_GLOB.TempoValido = False
		VAR_GLOB.ModoTest = False
		VAR_GLOB.Riconnette = False
		
	End Sub
End Class
