' Runs a scored bout between a BLU and a ROSSO side, one round at a time, with all match state
' held in VAR_GLOB. Inizio_round clears the per-round counters and arms the timers. punto_blu and
' punto_rosso add 1, 2 or 3 points and log each one through TempoEvento, then check for an early
' finish in FineAnticipata, or finish at once when a golden point is active. Fine_round stops the
' clock and decides whether another round may start. Fine_match asks for confirmation, compares
' net scores and declares a winner, a tie or a golden point. The Enabled flags on Command6,
' Command11, Command12 and BT_newMatch enforce the order of these steps, and every user message is
' picked by VAR_GLOB.Lingua.
Partial Friend Class Match
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inizio_round disables Timer5, Timer7, Timer8 and Timer9 and sets their intervals from
    ''' VAR_GLOB.ValPt. Timer1 runs while a round clock is live, and Stop_time switches Timer2 on
    ''' during a pause.
    ''' </summary>
    Public WithEvents Timer10 As System.Windows.Forms.Timer
    Public WithEvents Timer9 As System.Windows.Forms.Timer
    Public WithEvents Timer8 As System.Windows.Forms.Timer
    Public WithEvents Timer7 As System.Windows.Forms.Timer
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Command6 As System.Windows.Forms.Button
    Public WithEvents Command11 As System.Windows.Forms.Button
    Public WithEvents Command12 As System.Windows.Forms.Button
    Public WithEvents BT_newMatch As System.Windows.Forms.Button
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Timer5 As System.Windows.Forms.Timer
    Public WithEvents Timer4 As System.Windows.Forms.Timer
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label

    ''' <summary>
    ''' Ends the match only after the operator confirms. It then either derives the result from net
    ''' scores or takes a winner name typed by the operator. On a tie it can turn the bout into a
    ''' golden point.
    ''' </summary>
    Public Sub Fine_match()

        Dim Mess1 As String = ""
        Dim Mess2 As String = ""
        Dim Mess3 As String = ""
        Dim Mess4 As String = ""
        Dim Mess5 As String = ""
        Dim Mess6 As String = ""
        Dim mess7 As String = ""
        Dim mess8 As String = ""
        Dim mess9 As String = ""
        Dim strappo As String
        Dim risp As String = ""
        Dim ICON_MSG As String = ""
        ' Lingua 0 selects Italian text and 1 selects English. Any other value leaves every
        ' message empty.
        Select Case VAR_GLOB.Lingua
            Case 0
                Mess1 = "Confermi fine match ?"
                Mess2 = "Vittoria per punti ?"
                ICON_MSG = vbYesNo + vbQuestion
                risp = "Fine match"
                Mess3 = "Vince BLU: "
                Mess4 = "Vince ROSSO: "
                Mess5 = "PARITA'"
                Mess6 = "Selezionare Inizio round"
                mess7 = "Confermi golden point ?"
                mess8 = "Inserire il nome del vincitore"
                mess9 = "Selezionare Inizio 4° round"
            Case 1
                Mess1 = "Do you Confirm END match ?"
                Mess2 = "Win due to points ?"
                ICON_MSG = vbYesNo + vbQuestion
                risp = "End match"
                Mess3 = "Win BLU: "
                Mess4 = "Win RED: "
                Mess5 = "PARITY"
                Mess6 = "Select start round"
                mess7 = "Do you confirm Golden Point ?"
                mess8 = "Insert winner name"
                mess9 = "Select start 4°round"
        End Select

        TextBox10.Focus()
        strappo = MsgBox(Mess1, ICON_MSG, risp)
        ' Nothing changes unless the operator answers Yes, so answering No leaves the round and
        ' its timers as they were.
        If strappo = vbYes Then

            ' Disables the round controls and the clock timers, and re-enables Command1 so the
            ' form can be closed.
            VAR_GLOB.flag = False
            Command6.Enabled = False
            BT_newMatch.Enabled = False
            Command1.Enabled = True
            Command11.Enabled = False
            Command12.Enabled = False
            Timer1.Enabled = False
            Timer2.Enabled = False
            Timer10.Enabled = False
            Dim pt_BLU, pt_ROSS As Short
            ' Net score is points minus deductions minus half the admonitions, truncated by Int.
            ' For example, 7 points, 1 deduction and 3 admonitions give 3*0.5=1.5, Int gives 1, so
            ' the net score is 7-1-1=5.
            pt_BLU = VAR_GLOB.Punti_blu - VAR_GLOB.Dedp_blu - Int(VAR_GLOB.Amm_blu * 0.5)
            pt_ROSS = VAR_GLOB.Punti_rosso - VAR_GLOB.Dedp_rosso - Int(VAR_GLOB.Amm_rosso * 0.5)
            ' Yes decides the winner from the net scores below. No skips every comparison and
            ' stores whatever name the operator types into TextBox10.
            strappo = MsgBox(Mess2, ICON_MSG, risp)
            If strappo = vbYes Then
                ' The three comparisons exclude each other, so exactly one message ends up in
                ' TextBox10.
                If pt_ROSS > pt_BLU Then
                    TextBox10.Text = Mess4 & TextBox8.Text '"Vince Rosso"
                End If
                If pt_ROSS < pt_BLU Then
                    TextBox10.Text = Mess3 & TextBox7.Text '"Vince BLU"
                End If
                If pt_ROSS = pt_BLU Then
                    TextBox10.Text = Mess5 'PARITà
                End If
                TextBox10.Visible = True
                ' The same result text is mirrored onto MScr.Label21 and made visible there.
                MScr.Label21.Text = TextBox10.Text
                MScr.Label21.Visible = True

                ' On a tie with SempreGP set, the operator may confirm a golden point. That sets
                ' GoldenPoint and calls MemoMatch before azzera. Without SempreGP, Command6 is
                ' re-enabled so a fourth round can be started instead.
                If pt_ROSS = pt_BLU Then

                    If VAR_GLOB.SempreGP Then
                        strappo = MsgBox(mess7, ICON_MSG, risp)
                        If strappo = vbYes Then
                            MsgBox(Mess6)
                            VAR_GLOB.GoldenPoint = True
                            TextBox11.Text = "Golden Point"

                            MemoMatch()
                            azzera()
                        Else
                            VAR_GLOB.GoldenPoint = False
                        End If
                    Else
                        MsgBox(mess9)
                        Command6.Enabled = True
                    End If

                End If
            Else
                TextBox10.Text = InputBox(mess8)
            End If
            ' Every path where the end was confirmed re-enables the new-match button, including
            ' the golden-point path.
            BT_newMatch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Appends one entry to VAR_GLOB.ev at index N_evento, stamped with the current round, minutes,
    ''' seconds and tenths. Once N_evento reaches 290, further events are not recorded and the index
    ''' stops growing.
    ''' </summary>
    Sub TempoEvento(ByRef tipoE As String)
        If VAR_GLOB.N_evento < 290 Then
            VAR_GLOB.ev(VAR_GLOB.N_evento).Min = VAR_GLOB.minuti
            VAR_GLOB.ev(VAR_GLOB.N_evento).Sec = VAR_GLOB.secondi
            VAR_GLOB.ev(VAR_GLOB.N_evento).Round = VAR_GLOB.round
            VAR_GLOB.ev(VAR_GLOB.N_evento).Dec = VAR_GLOB.decimi
            VAR_GLOB.ev(VAR_GLOB.N_evento).Tipo = tipoE
            VAR_GLOB.N_evento += 1
        End If
    End Sub

    ''' <summary>
    ''' Closes the current round. It stops TimerUdG_OK and sets TempoValido False, so punto_blu and
    ''' punto_rosso ignore input until the next round starts. It also loads the rest duration into
    ''' Durata and zeroes the Blu1, Blu2, Red1 and Red2 slots 0..4 before InviaDatiEXT.
    ''' </summary>
    Sub Fine_round()

        Dim I As Short
        Dim Mess1 As String = ""
        Dim Mess2 As String = ""
        Dim Mess3 As String = ""
        Dim Mess4 As String = ""
        Dim pt_BLU, pt_ROSS As Short
        pt_BLU = VAR_GLOB.Punti_blu - VAR_GLOB.Dedp_blu - Int(VAR_GLOB.Amm_blu * 0.5)
        pt_ROSS = VAR_GLOB.Punti_rosso - VAR_GLOB.Dedp_rosso - Int(VAR_GLOB.Amm_rosso * 0.5)
        TimerUdG_OK.Enabled = False
        VAR_GLOB.TempoValido = False
        VAR_GLOB.flag = False
        VAR_GLOB.Durata = VAR_GLOB.Durata_riposo
        VAR_GLOB.secondi = -1
        VAR_GLOB.minuti = 0
        For I = 0 To 4
            VAR_GLOB.Blu1(I) = 0
            VAR_GLOB.Blu2(I) = 0
            VAR_GLOB.Red1(I) = 0
            VAR_GLOB.Red2(I) = 0
        Next
        InviaDatiEXT()
        ' Languages 2 to 4 have empty branches, so those settings show blank message boxes.
        Select Case VAR_GLOB.Lingua
            Case 0
                Mess1 = "Inserire preferenza arbitrale per Round"
                Mess2 = "Vince ROSSO per superiorità"
                Mess3 = "Vince BLU per superiorità"
                Mess4 = "Fine incontro premere tasto Fine Match"
            Case 1
                Mess1 = "Set round superiority"
                Mess2 = "Win RED due superiority"
                Mess3 = "Win BLU due superiority"
                Mess4 = "End Match press End Match key"
            Case 2

            Case 3

            Case 4

        End Select
        ' By default the next round may be started or the match ended, and ending the round again
        ' is blocked.
        Command6.Enabled = True
        Command12.Enabled = False
        Command11.Enabled = True

        ' From round 3 on, a round without a golden point cannot lead to another round: Command6
        ' is disabled and the operator is told to press End Match. With GoldenPoint set, the else
        ' branch runs and Command6 stays enabled.
        If VAR_GLOB.round >= 3 And (Not VAR_GLOB.GoldenPoint) Then
            Command6.Enabled = False
            Timer1.Enabled = False
            MsgBox(Mess4)

        Else
            ' After round 2 only, a lead of at least MaxDelta ends the match by superiority. For
            ' example, with MaxDelta 10, BLU 15 against ROSSO 5 gives a gap of 10, so BLU wins.
            ' The two checks need opposite leads, so at most one of them fires.
            If (pt_BLU > pt_ROSS) And (pt_BLU - pt_ROSS) >= VAR_GLOB.MaxDelta And VAR_GLOB.round = 2 Then
                Timer1.Enabled = False
                MsgBox(Mess3)
                Fine_match()
            End If
            If (pt_ROSS > pt_BLU) And (pt_ROSS - pt_BLU) >= VAR_GLOB.MaxDelta And VAR_GLOB.round = 2 Then
                Timer1.Enabled = False
                MsgBox(Mess2)
                Fine_match()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Prepares and starts a new round. It clears the per-round tallies and the clock, locks the
    ''' start and new-match buttons, arms the scoring timers and marks time as valid so points are
    ''' accepted.
    ''' </summary>
    Sub Inizio_round()
        Dim I As Short
        Dim Mess1 As String
        Dim Mess2 As String

        Select Case VAR_GLOB.Lingua
            Case 0
                Mess1 = "Incontro terminato, premere nuovo incontro per golden point"
                Mess2 = "Fine match"
            Case 1
                Mess1 = "Match finished, start new match for golden point"
                Mess2 = "End match"
            Case 2

            Case 3

            Case 4

        End Select
        VAR_GLOB.DatiLetti = ""
        ' PtR and PtB use slots 0..3, all cleared here.
        For I = 0 To 3
            VAR_GLOB.PtR(I) = 0
            VAR_GLOB.PtB(I) = 0
        Next
        VAR_GLOB.ModoTest = False
        ' PTRCBlu and PTRCRed count only the points scored in this round, since punto_blu and
        ' punto_rosso add to them alongside the match totals.
        VAR_GLOB.PTRCBlu = 0
        VAR_GLOB.PTRCRed = 0
        Label27.Text = VAR_GLOB.PTRCBlu
        Label28.Text = VAR_GLOB.PTRCRed
        VAR_GLOB.Durata = VAR_GLOB.Durata_round
        VAR_GLOB.secondi_pausa = 0
        VAR_GLOB.secondi = 0
        VAR_GLOB.minuti = 0
        Label19.Text = VAR_GLOB.secondi_pausa
        TextBox6.Text = ""
        TextBox10.Visible = False
        Label24.Visible = False
        Command6.Enabled = False
        BT_newMatch.Enabled = False
        Command1.Enabled = False
        Command12.Enabled = True
        Command11.Enabled = False
        MScr.Label21.Visible = False
        VAR_GLOB.flag = True
        ' The match totals at round start are kept in OldBlu and OldRed before the round number
        ' advances.
        VAR_GLOB.OldBlu = VAR_GLOB.Punti_blu
        VAR_GLOB.OldRed = VAR_GLOB.Punti_rosso
        ' The round number is advanced before InviaDatiEXT and NumericUpDown8, so both see the new
        ' round.
        VAR_GLOB.round = VAR_GLOB.round + 1
        InviaDatiEXT()
        NumericUpDown8.Value = VAR_GLOB.round
        Timer1.Enabled = True
        Timer5.Enabled = False
        ' Intervals are ValPt tenths of a second. For example, ValPt 5 gives 500 ms. These timers
        ' are left disabled here, so something else must start them.
        Timer5.Interval = VAR_GLOB.ValPt * 100
        Timer7.Enabled = False
        Timer7.Interval = VAR_GLOB.ValPt * 100
        Timer8.Enabled = False
        Timer8.Interval = VAR_GLOB.ValPt * 100
        Timer9.Enabled = False
        Timer9.Interval = VAR_GLOB.ValPt * 100
        Timer13.Enabled = False
        Timer13.Interval = VAR_GLOB.ValPt * 100
        Timer14.Enabled = False
        Timer14.Interval = VAR_GLOB.ValPt * 100
        ' TimerUdG_OK gets a 10-second interval. UdgOK slots 1..4 are set True, and slot 0 is left
        ' as it was.
        TimerUdG_OK.Interval = 10000
        TimerUdG_OK.Enabled = True
        VAR_GLOB.TempoValido = True
        For I = 1 To 4
            VAR_GLOB.UdgOK(I) = True
        Next

    End Sub

    ''' <summary>
    ''' Runs after each normal point. It reports a penalty limit and ends the match on maximum
    ''' score, or on superiority in round 3. It also starts or stops the near-finish flash.
    ''' </summary>
    Sub FineAnticipata()

        Dim Mess1 As String = ""
        Dim Mess2 As String = ""
        Dim Mess3 As String = ""
        Dim Mess4 As String = ""
        Dim Mess5 As String = ""
        Dim Mess6 As String = ""
        Dim mess7 As String = ""
        Select Case VAR_GLOB.Lingua
            Case 0
                Mess1 = "Conteggio"
                Mess2 = "Vince BLU per massimo punteggio"
                Mess3 = "Vince BLU per superiorità"
                Mess4 = "Vince ROSSO per massimo punteggio"
                Mess5 = "Vince ROSSO per superiorità"
                Mess6 = "Limite max penalità BLU"
                mess7 = "Limite max penalità ROSSO"
            Case 1
                Mess1 = "Countdown"
                Mess2 = "Win BLU due maximum score"
                Mess3 = "Win BLU due superiority"
                Mess4 = "Win RED due maximum score"
                Mess5 = "Win RED due superiority"
                Mess6 = "Max penality BLU"
                mess7 = "Max penality RED"
        End Select
        ' Penalty load here is half the admonitions plus deductions, without truncation. For
        ' example, 3 admonitions and 2 deductions give 3.5. Reaching MaxPenality only shows a
        ' message and does not end the match in this routine. If both sides reach it, the ROSSO
        ' text is written last and remains.
        If VAR_GLOB.Amm_blu * 0.5 + VAR_GLOB.Dedp_blu >= VAR_GLOB.MaxPenality Then
            TextBox10.Text = Mess6 'Massimo di penalità raggiunto
            TextBox10.Visible = True
        End If

        If VAR_GLOB.Amm_rosso * 0.5 + VAR_GLOB.Dedp_rosso >= VAR_GLOB.MaxPenality Then
            TextBox10.Text = mess7 'Massimo di penalità raggiunto
            TextBox10.Visible = True

        End If

        Dim pt_BLU, pt_ROSS As Short
        pt_BLU = VAR_GLOB.Punti_blu - VAR_GLOB.Dedp_blu - Int(VAR_GLOB.Amm_blu * 0.5)
        pt_ROSS = VAR_GLOB.Punti_rosso - VAR_GLOB.Dedp_rosso - Int(VAR_GLOB.Amm_rosso * 0.5)
        ' The maximum-score test comes first for each side. The superiority test only runs when
        ' that side is below MaxPt and the round is 3.
        If pt_BLU >= VAR_GLOB.MaxPt Then
            Timer1.Enabled = False
            TimerUdG_OK.Enabled = False
            MsgBox(Mess2)
            Fine_match()
        Else
            If (pt_BLU > pt_ROSS) And (pt_BLU - pt_ROSS) >= VAR_GLOB.MaxDelta And VAR_GLOB.round = 3 Then
                Timer1.Enabled = False
                TimerUdG_OK.Enabled = False
                MsgBox(Mess3)
                Fine_match()
            End If
        End If

        If pt_ROSS >= VAR_GLOB.MaxPt Then
            Timer1.Enabled = False
            TimerUdG_OK.Enabled = False
            MsgBox(Mess4)
            Fine_match()
        Else
            If (pt_ROSS > pt_BLU) And (pt_ROSS - pt_BLU) >= VAR_GLOB.MaxDelta And VAR_GLOB.round = 3 Then
                Timer1.Enabled = False
                TimerUdG_OK.Enabled = False
                MsgBox(Mess5)
                Fine_match()
            End If
        End If
        ' Flashes when either side is exactly one point below MaxPt, or the lead is exactly one
        ' below MaxDelta. For example, with MaxPt 20 a net score of 19 flashes, but 18 does not.
        ' Any other state stops the flash.
        If (pt_BLU = VAR_GLOB.MaxPt - 1 Or pt_ROSS = VAR_GLOB.MaxPt - 1) Or _
        (((pt_BLU > pt_ROSS) And (((pt_BLU) - (pt_ROSS)) = (VAR_GLOB.MaxDelta - 1))) Or _
        ((pt_ROSS > pt_BLU) And ((pt_ROSS) - (pt_BLU)) = (VAR_GLOB.MaxDelta - 1))) Then
            FlashBig()
        Else
            StopFlash()
        End If

    End Sub

    ''' <summary>
    ''' Scores a BLU point only while time is valid and test mode is off. A pending triple takes
    ''' priority over a pending double, and each flag is consumed by one point. With neither flag
    ''' set, one point is added and Conteggio only changes the label logged for it.
    ''' </summary>
    Sub punto_blu()

        Dim mess1 As String = "", mess2 As String = "", mess3 As String = "", mess4 As String = ""
        Select Case VAR_GLOB.Lingua
            Case 0
                mess1 = "Conteggio"
                mess2 = "Vince BLU per massimo punteggio"
                mess3 = "Vince BLU per superiorità"
                mess4 = "Vince BLU per GOLDEN POINT"
            Case 1
                mess1 = "Countdown"
                mess2 = "Win BLU due maximum score"
                mess3 = "Win BLU due superiority"
                mess4 = "Win BLU due GOLDEN POINT"
        End Select
        If VAR_GLOB.TempoValido And (Not VAR_GLOB.ModoTest) Then
            If VAR_GLOB.Triplo_blu Then
                TempoEvento("**** 3 BLU")
                VAR_GLOB.Punti_blu = VAR_GLOB.Punti_blu + 3
                VAR_GLOB.PTRCBlu = VAR_GLOB.PTRCBlu + 3
                VAR_GLOB.Triplo_blu = False
            Else
                If VAR_GLOB.Doppio_blu Then
                    TempoEvento("**** 2 BLU")
                    VAR_GLOB.Punti_blu = VAR_GLOB.Punti_blu + 2
                    VAR_GLOB.PTRCBlu = VAR_GLOB.PTRCBlu + 2
                    VAR_GLOB.Doppio_blu = False
                Else
                    If VAR_GLOB.Conteggio Then
                        TempoEvento(mess1)
                    Else
                        TempoEvento("**** BLU")
                    End If

                    VAR_GLOB.Punti_blu = VAR_GLOB.Punti_blu + 1
                    VAR_GLOB.PTRCBlu = VAR_GLOB.PTRCBlu + 1
                End If
            End If
            ' After CalcolaBluRosso, the match total and the round tally are pushed to
            ' NumericUpDown1, Label27 and MScr's labels.
            CalcolaBluRosso()
            Label27.Text = VAR_GLOB.PTRCBlu
            NumericUpDown1.Value = VAR_GLOB.Punti_blu
            MScr.Label6.Text = VAR_GLOB.Punti_blu
            MScr.Label28.Text = VAR_GLOB.PTRCBlu
            ' During a golden point, any scored point wins outright. Fine_round runs first, so the
            ' clock and TempoValido are shut down before Fine_match asks for confirmation.
            If VAR_GLOB.GoldenPoint Then
                MsgBox(mess4)
                Fine_round()
                Fine_match()
            Else
                FineAnticipata()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors punto_blu for the ROSSO side, using the red flags, the PTRCRed tally, NumericUpDown4
    ''' and MScr.Label9 and Label25.
    ''' </summary>
    Sub punto_rosso()

        Dim mess1 As String = "", mess2 As String = "", mess3 As String = "", mess4 As String = ""
        Select Case VAR_GLOB.Lingua
            Case 0
                mess1 = "Conteggio"
                mess2 = "Vince ROSSO per massimo punteggio"
                mess3 = "Vince ROSSO per superiorità"
                mess4 = "Vince ROSSO per GOLDEN POINT"
            Case 1
                mess1 = "Countdown"
                mess2 = "Win RED due maximum score"
                mess3 = "Win RED due superiority"
                mess4 = "Win RED due GOLDEN POINT"
        End Select
        If VAR_GLOB.TempoValido And (Not VAR_GLOB.ModoTest) Then
            If VAR_GLOB.Triplo_rosso Then
                TempoEvento("**** 3 RED")
                VAR_GLOB.Punti_rosso = VAR_GLOB.Punti_rosso + 3
                VAR_GLOB.PTRCRed = VAR_GLOB.PTRCRed + 3
                VAR_GLOB.Triplo_rosso = False
            Else
                If VAR_GLOB.Doppio_rosso Then
                    TempoEvento("**** 2 RED")
                    VAR_GLOB.Punti_rosso = VAR_GLOB.Punti_rosso + 2
                    VAR_GLOB.PTRCRed = VAR_GLOB.PTRCRed + 2
                    VAR_GLOB.Doppio_rosso = False
                Else
                    If VAR_GLOB.Conteggio Then
                        TempoEvento(mess1)
                    Else
                        TempoEvento("**** RED")
                    End If
                    VAR_GLOB.Punti_rosso = VAR_GLOB.Punti_rosso + 1
                    VAR_GLOB.PTRCRed = VAR_GLOB.PTRCRed + 1
                End If
            End If
            CalcolaBluRosso()
            Label28.Text = VAR_GLOB.PTRCRed
            NumericUpDown4.Value = VAR_GLOB.Punti_rosso
            MScr.Label9.Text = VAR_GLOB.Punti_rosso
            MScr.Label25.Text = VAR_GLOB.PTRCRed

            If VAR_GLOB.GoldenPoint Then
                MsgBox(mess4)
                Fine_round()
                Fine_match()
            Else
                FineAnticipata()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resumes the round clock after a pause. Timer1 and TimerUdG_OK run again, the pause timers
    ''' stop and the pause seconds are zeroed. TempoValido becomes True so points count again, and
    ''' Riconnette is set.
    ''' </summary>
    Sub Start_time()
        Timer1.Enabled = True
        TimerUdG_OK.Enabled = True
        Timer2.Enabled = False
        Timer4.Enabled = False
        VAR_GLOB.secondi_pausa = 0
        Label19.Text = "0"
        Label8.Text = "0"
        Label31.Visible = False
        VAR_GLOB.TempoValido = True
        VAR_GLOB.DatiLetti = ""
        VAR_GLOB.Riconnette = True
    End Sub

    ''' <summary>
    ''' Pauses the clock and starts Timer2. TempoValido becomes False so scoring calls are ignored,
    ''' and a "Pausa" event is logged with the time it was entered.
    ''' </summary>
    Sub Stop_time()
        Timer1.Enabled = False
        Timer2.Enabled = True
        TimerUdG_OK.Enabled = False
        VAR_GLOB.TempoValido = False
        TempoEvento("Pausa")
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Command6 starts a round, Command12 ends it and Command11 ends the match. The routines above
    ''' toggle their Enabled states to keep those steps in order.
    ''' </summary>
    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        Inizio_round()
    End Sub

    Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
        Fine_match()
    End Sub

    Private Sub Command12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command12.Click
        Fine_round()
    End Sub

    ''' <summary>
    ''' Clears GoldenPoint before azzera, so points in the new match go through FineAnticipata
    ''' again. NumericUpDown7 is advanced by one.
    ''' </summary>
    Private Sub BT_newMatch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BT_newMatch.Click
        VAR_GLOB.GoldenPoint = False
        NumericUpDown7.Value = NumericUpDown7.Value + 1
        azzera()
    End Sub

End Class
