''' <summary>
''' The operator's jobs, through Match's own buttons, keys and NumericUpDowns.
''' </summary>
Public Class ProveComandi
    Inherits ConMatch

    <Fact>
    Public Sub Round_il_tempo_scende_scade_e_poi_finisce_il_riposo()
        ' A 2 s round and a 1 s rest are short enough that every stage, from the count to 1
        ' through time up to the end of rest, arrives within Attendi's 3 s default.
        Durata_round = 2
        Durata_riposo = 1
        AvviaRound()
        Assert.True(Attendi(Function() m.Label20.Text = "1"))
        ' The scoreboard shows the value with a leading space and the form shows it without one.
        Assert.Equal(" 1", MScr.Label16.Text)
        Assert.True(Attendi(Function() m.Label24.Text = "Tempo scaduto"))
        Assert.False(TempoValido)
        Assert.True(Attendi(Function() m.Label24.Text = "Fine riposo"))
        Assert.False(m.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub Stop_e_Start_con_i_pulsanti_e_con_F2_F3_contano_la_pausa()
        AvviaRound()
        ' Stop (Command2) halts Timer1 and counts lost time, so after one second TempoPerso is 1.
        ' Start (Command3) resets Label19 to 0 and stops Timer2.
        m.Command2.PerformClick()
        Assert.False(m.Timer1.Enabled)
        Assert.False(TempoValido)
        Assert.True(Attendi(Function() m.Label19.Text = "1"))
        Assert.Equal(1, TempoPerso)
        m.Command3.PerformClick()
        Assert.True(m.Timer1.Enabled And TempoValido And Not m.Timer2.Enabled)
        Assert.Equal("0", m.Label19.Text)
        ' Tasto goes through OnKeyDown as KeyPreview would. F2 swaps Timer1 for Timer2, F3 swaps
        ' back.
        Tasto(m, Keys.F2)
        Assert.True(m.Timer2.Enabled And Not m.Timer1.Enabled)
        Tasto(m, Keys.F3)
        Assert.True(m.Timer1.Enabled And Not m.Timer2.Enabled)
    End Sub

    <Fact>
    Public Sub Correzioni_di_tempo_zero_conteggio_infortunio_e_pausa()
        ' Command4 is expected to zero minutes, seconds and tenths together; 1:30.5 sums to 0
        ' afterwards.
        minuti = 1 : secondi = 30 : decimi = 5
        m.Command4.PerformClick()
        Assert.Equal(0, minuti + secondi + decimi)
        ' Starting from 59, the count reaches 60 and Label31 appears. Command20 stops Timer4 and
        ' Command19 resets the count to 0 and hides Label31.
        m.Label8.Text = "59"
        m.Command18.PerformClick()
        Assert.True(Attendi(Function() m.Label31.Visible))
        Assert.Equal(60, Val(m.Label8.Text))
        m.Command20.PerformClick()
        Assert.False(m.Timer4.Enabled)
        m.Command19.PerformClick()
        Assert.Equal("0", m.Label8.Text)
        Assert.False(m.Label31.Visible)
        ' Command14 clears a 5 s pause on both the variable and Label19.
        secondi_pausa = 5
        m.Command14.PerformClick()
        Assert.Equal(0, secondi_pausa)
        Assert.Equal("0", m.Label19.Text)
    End Sub

    <Fact>
    Public Sub Correzioni_manuali_di_punti_ammonizioni_e_deduzioni()
        ' Blue gets 3 points and 3 warnings and red 1 deduction. With PenPos off, blue is 3 - 0 -
        ' Int(1.5) = 2 and red is 0 - 1 - 0 = -1, as CalcolaBluRosso computes.
        m.NumericUpDown1.Value = 3
        m.NumericUpDown3.Value = 3
        m.NumericUpDown5.Value = 1
        Assert.Equal(3, Punti_blu)
        Assert.Equal("3", MScr.Label6.Text)
        Assert.Equal("3", MScr.Label7.Text)
        Assert.True(MScr.Label30.Visible)
        Assert.Equal("2", m.Label2.Text)
        Assert.Equal("2", MScr.Label1.Text)
        Assert.Equal("-1", m.Label33.Text)
        Assert.Equal("1", MScr.Label11.Text)
        ' Each correction is logged in ev, in the order the values were set.
        Assert.Equal({"Blu->3", "Amm.Blu-3", "Ded.Red1"}, ev.Take(3).Select(Function(x) x.Tipo))
        m.NumericUpDown3.Value = 2
        ' Label30 is expected to show at 3 blue warnings and hide again at 2.
        Assert.False(MScr.Label30.Visible)
    End Sub

    <Theory>
    <InlineData(False, 1, -1)>
    <InlineData(True, 3, 1)>
    Public Sub Totali_con_PenPos(pen As Boolean, blu As Integer, rosso As Integer)
        ' Blue has 2 points and 2 warnings and red 1 deduction. Off: blue 2 - Int(1) = 1 and red 0
        ' - 1 = -1. On: blue 2 + 1 = 3 and red 0 + Int(1) = 1.
        PenPos = pen
        m.NumericUpDown1.Value = 2
        m.NumericUpDown3.Value = 2
        m.NumericUpDown5.Value = 1
        Assert.Equal(blu, TotaleBlu)
        Assert.Equal(rosso, TotaleRosso)
        Assert.Equal(CStr(rosso), MScr.Label2.Text)
    End Sub

    <Fact>
    Public Sub Lampeggia_a_un_punto_dal_massimo_e_smette_dopo()
        ' At MaxPt - 1, Timer10 makes MScr.Label1 blink, seen as white. MaxPt - 2 stops it and
        ' restores yellow. Colours are compared by ARGB because Color equality also compares how
        ' the colour was named.
        m.NumericUpDown1.Value = MaxPt - 1
        Assert.True(m.Timer10.Enabled)
        Assert.True(Attendi(Function() MScr.Label1.ForeColor.ToArgb() = Color.White.ToArgb()))
        m.NumericUpDown1.Value = MaxPt - 2
        Assert.False(m.Timer10.Enabled)
        Assert.Equal(Color.Yellow.ToArgb(), MScr.Label1.ForeColor.ToArgb())
    End Sub

    <Fact>
    Public Sub Massima_penalita_il_rosso_sostituisce_il_blu()
        ' With MaxPenality - 1 on NumericUpDown2, one blue warning leaves the limit unreached and
        ' a second reaches it, as two warnings weigh one. Red's limit message then replaces blue's
        ' on MScr.Label21.
        m.NumericUpDown2.Value = MaxPenality - 1
        m.NumericUpDown3.Value = 1
        Assert.False(m.TextBox10.Visible)
        m.NumericUpDown3.Value = 2
        Assert.Equal("Limite max penalità BLU", m.TextBox10.Text)
        Assert.True(m.TextBox10.Visible)
        m.NumericUpDown5.Value = MaxPenality
        Assert.Equal("Limite max penalità ROSSO", MScr.Label21.Text)
    End Sub

    <Fact>
    Public Sub Vittoria_per_distacco_alla_fine_del_round_2()
        ' Messaggi.Skip(1) drops the startup notice. In round 2, a MaxDelta lead raises nothing
        ' until Command12 ends the round, and then the win by lead comes before the end-of-match
        ' questions.
        AvviaRound()
        m.NumericUpDown8.Value = 2
        m.NumericUpDown1.Value = MaxDelta
        Assert.Empty(Messaggi.Skip(1))
        m.Command12.PerformClick()
        Assert.Equal({"Vince BLU per superiorità", "Confermi fine match ?", "Vittoria per punti ?"}, Messaggi.Skip(1))
        Assert.Equal("Vince BLU: Atleta Blu", m.TextBox10.Text)
    End Sub

    <Fact>
    Public Sub Vittoria_per_distacco_dentro_il_round_3()
        AvviaRound()
        m.NumericUpDown8.Value = 3
        ' In round 3, the win by lead fires the moment red's lead reaches MaxDelta, not one point
        ' earlier, and it stops the clock.
        m.NumericUpDown4.Value = MaxDelta - 1
        Assert.Empty(Messaggi.Skip(1))
        m.NumericUpDown4.Value = MaxDelta
        Assert.Equal("Vince ROSSO per superiorità", Messaggi(1))
        Assert.Equal("Vince ROSSO: Atleta Rosso", m.TextBox10.Text)
        Assert.False(m.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub Vittoria_per_punteggio_massimo()
        AvviaRound()
        ' Reaching MaxPt ends the match at once, naming red with TextBox8's default name, and
        ' stops the clock.
        m.NumericUpDown4.Value = MaxPt
        Assert.Equal("Vince ROSSO per massimo punteggio", Messaggi(1))
        Assert.Equal("Vince ROSSO: Atleta Rosso", MScr.Label21.Text)
        Assert.False(m.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub Fine_round_a_mano()
        AvviaRound()
        ' Ending the round by hand loads the rest length into Durata, enables End Match
        ' (Command11) and Start Round, and disables Command12.
        m.Command12.PerformClick()
        Assert.False(TempoValido)
        Assert.Equal(Durata_riposo, Durata)
        Assert.True(m.Command11.Enabled And m.Command6.Enabled And Not m.Command12.Enabled)
    End Sub

    <Fact>
    Public Sub Fine_match_vince_chi_ha_piu_punti()
        AvviaRound()
        ' Blue stays ahead, so after the confirmation and a Yes to the points question, the winner
        ' text names blue with its default name.
        m.NumericUpDown1.Value = 2
        m.NumericUpDown6.Value = 1
        m.Command12.PerformClick()
        m.Command11.PerformClick()
        Assert.Equal("Confermi fine match ?", Messaggi(1))
        Assert.Equal("Vince BLU: Atleta Blu", m.TextBox10.Text)
        Assert.True(MScr.Label21.Visible And m.BT_newMatch.Enabled)
    End Sub

    <Fact>
    Public Sub Fine_match_con_il_nome_scritto_dall_operatore()
        ' A No to the points question makes the console ask for a name in an InputBox, which
        ' Dialoghi fills from Risposte; the name lands in TextBox10 unchanged.
        Risposte("Vittoria per punti ?") = DialogResult.No
        Risposte("Inserire il nome del vincitore") = "Mario Rossi"
        m.Command11.PerformClick()
        Assert.Equal("Mario Rossi", m.TextBox10.Text)
    End Sub

    <Fact>
    Public Sub Pareggio_senza_SempreGP_chiama_il_quarto_round()
        ' With SempreGP off, a 0-0 tie gives PARITA' and asks for a fourth round instead of a
        ' golden point.
        SempreGP = False
        AvviaRound()
        m.Command12.PerformClick()
        m.Command11.PerformClick()
        Assert.Equal("PARITA'", m.TextBox10.Text)
        Assert.Equal("Selezionare Inizio 4° round", Messaggi.Last)
        Assert.True(m.Command6.Enabled)
        Assert.False(GoldenPoint)
    End Sub

    <Fact>
    Public Sub Golden_point_tiene_i_nomi_e_il_punto_successivo_vince()
        ' At 1-1 the golden point keeps the names, notes Golden Point in TextBox11 and clears the
        ' points. Red's next count point (Command9) then wins with the name Luca.
        AvviaRound()
        m.TextBox8.Text = "Luca"
        m.NumericUpDown1.Value = 1
        m.NumericUpDown4.Value = 1
        m.Command12.PerformClick()
        m.Command11.PerformClick()
        Assert.Contains("Confermi golden point ?", Messaggi)
        Assert.True(GoldenPoint)
        Assert.Equal("Luca", m.TextBox8.Text)
        Assert.Equal("Golden Point", m.TextBox11.Text)
        Assert.Equal(0, Punti_blu + Punti_rosso)
        AvviaRound()
        m.Command9.PerformClick()
        Assert.Contains("Vince ROSSO per GOLDEN POINT", Messaggi)
        Assert.Equal("Vince ROSSO: Luca", m.TextBox10.Text)
    End Sub

    <Fact>
    Public Sub Punti_conteggio_BLU_e_ROSSO()
        AvviaRound()
        ' Command8 adds one blue count point and Command9 one red, and the first is logged as
        ' Conteggio.
        m.Command8.PerformClick()
        m.Command9.PerformClick()
        Assert.Equal("Conteggio", ev(0).Tipo)
        Assert.Equal(1, Punti_blu)
        Assert.Equal(1, Punti_rosso)
        Assert.Equal("1", m.Label7.Text)
        Assert.Equal("1", m.Label26.Text)
    End Sub

    <Fact>
    Public Sub Report_scrive_storico_e_UltimoMatch_e_si_apre()
        ' Nome_file is deleted so the log holds only this report. Both files must carry the same
        ' body, with only the log ending in the separator line.
        Dim ultimo = IO.Path.Combine(Application.StartupPath, "UltimoMatch.TXT")
        IO.File.Delete(Nome_file)
        AvviaRound()
        m.TextBox9.Text = "Cadetti -45"
        m.TextBox10.Text = "Vince BLU: Atleta Blu"
        m.Command8.PerformClick()
        m.Command13.PerformClick()
        ' Messaggi ends with Report because the Report window opened modally and Dialoghi closed
        ' it by its title.
        Assert.Equal("Report", Messaggi.Last)
        For Each testo In {IO.File.ReadAllText(Nome_file), IO.File.ReadAllText(ultimo)}
            Assert.StartsWith("--- Match n°1 ---", testo)
            Assert.Contains(" Report combattimento Categoria: Cadetti -45" & vbCrLf, testo)
            ' Round 1 and minute 0 are fixed, but seconds and tenths depend on when Command8 ran
            ' and have no zero padding, so they are matched as digits.
            Assert.Matches("0\)  1   0:\d+\.\d+     Conteggio", testo)
            Assert.Contains(" Punti validi BLU:   1 ", testo)
            Assert.Contains(" Vincitore :  Vince BLU: Atleta Blu", testo)
        Next
        Assert.EndsWith("____" & vbCrLf, IO.File.ReadAllText(Nome_file))
        Assert.Contains("Cadetti -45", My.MyProject.Forms.Report.txtDocument.Text)
    End Sub

    <Fact>
    Public Sub Report_menu_File_apre_e_azzera_lo_storico_e_chiude()
        ' Opening the history from the menu loads the file into txtDocument; clearing it, once
        ' confirmed, leaves only the header line.
        IO.File.WriteAllText(Nome_file, "--- Match n°7 ---")
        Dim r As New Report
        r.Show()
        r.ApriStoricoToolStripMenuItem1.PerformClick()
        Assert.Equal("--- Match n°7 ---", r.txtDocument.Text)
        r.AzzeraStoricoToolStripMenuItem.PerformClick()
        Assert.Equal("Confermi azzeramento file Storico Storico.txt?", Messaggi.Last)
        Assert.Equal("*************** FILE STORICO  Storico.txt ***************" & vbCrLf, IO.File.ReadAllText(Nome_file))
        r.EsciToolStripMenuItem.PerformClick()
        Assert.True(r.IsDisposed)
    End Sub

    <Fact>
    Public Sub Nuovo_match_numero_successivo_e_tutto_azzerato()
        ' A new match raises Nincontro from 1 to 2 and resets golden point, points, count points
        ' and names to their defaults.
        GoldenPoint = True
        m.NumericUpDown1.Value = 4
        m.TextBox7.Text = "Mario"
        PTRCBlu = 4
        m.BT_newMatch.Enabled = True
        m.BT_newMatch.PerformClick()
        Assert.Equal(2, Nincontro)
        Assert.Equal("2", MScr.Label20.Text)
        Assert.False(GoldenPoint)
        Assert.Equal(0, Punti_blu)
        Assert.Equal("0", m.Label2.Text)
        Assert.Equal("0", MScr.Label28.Text)
        Assert.Equal("Atleta Blu", m.TextBox7.Text)
    End Sub

    <Fact>
    Public Sub Nomi_categoria_numero_e_risultato_sul_tabellone()
        ' Each field typed on Match is mirrored to its MScr label, and NumericUpDown8 sets round.
        m.TextBox7.Text = "Mario"
        m.TextBox8.Text = "Luca"
        m.TextBox9.Text = "Juniores"
        m.TextBox10.Text = "Vince BLU"
        m.NumericUpDown7.Value = 5
        m.NumericUpDown8.Value = 2
        Assert.Equal({"Mario", "Luca", "Juniores", "Vince BLU", "5"}, {MScr.Label4.Text, MScr.Label5.Text, MScr.Label17.Text, MScr.Label21.Text, MScr.Label20.Text})
        Assert.Equal(2, round)
    End Sub

    <Fact>
    Public Sub F10_congela_le_pressioni_si_accendono_ma_non_segnano()
        AvviaRound()
        ' F10 freezes scoring: the presses still turn Label32 yellow but add no point, until a
        ' second F10 lets the same pair score 1.
        Tasto(m, Keys.F10)
        DatiLetti = "AI"
        m.GestisceRX()
        Assert.Equal(Color.Yellow, m.Label32.ForeColor)
        Assert.Equal(0, Punti_blu)
        Tasto(m, Keys.F10)
        DatiLetti = "AI"
        m.GestisceRX()
        Assert.Equal(1, Punti_blu)
    End Sub
End Class

Public Class ProveTabellone
    Inherits ConMatch

    ''' <summary>
    ''' DualHead is off and MScr is hidden before Match is created, so the scoreboard stays hidden
    ''' until Command17. Command1 then closes Match.
    ''' </summary>
    Public Sub New()
        MyBase.New(Sub()
                       DualHead = False
                       My.MyProject.Forms.MScr.Hide()
                   End Sub)
    End Sub

    <Fact>
    Public Sub Tabellone_a_richiesta_ed_Esci()
        Assert.False(MScr.Visible)
        m.Command17.PerformClick()
        Assert.True(MScr.Visible)
        m.Command1.PerformClick()
        Assert.True(m.IsDisposed)
    End Sub
End Class
