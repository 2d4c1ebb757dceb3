' Writes a report of the current match and recomputes the displayed scores for the Match form.
' MemoMatch copies the referee, competitor, category, winner and note text boxes into shared
' fields, then writes the same report twice: appended to the file named by Nome_file, and as a
' fresh copy in UltimoMatch.TXT beside the executable. CalcolaBluRosso turns points, deductions
' and warnings into the two totals, shows them here and on MScr, and then calls InviaDatiEXT.
Partial Class Match
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label33 and Label2 receive the red and blue totals set in CalcolaBluRosso.
    ''' </summary>
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label

    Sub MemoMatch()
        Dim i As Short
        Dim st As String = ""
        Dim stcamp As String = ""
        Dim st_amm_r As String
        Dim st_ded_r As String
        Dim stw As String
        Dim stwrr As String
        Dim st_tper As String
        Dim st_resp As String = ""
        Dim stA_Rosso As String = ""
        Dim stA_Blu As String = ""
        Dim stcenter As String = ""
        Dim stjudges As String = ""
        Dim stPBlu As String = ""
        Dim st_amm As String = ""
        Dim st_ded As String = ""
        Dim stPRosso As String = ""
        st_amm_r = ""
        st_ded_r = ""
        stw = ""
        stwrr = ""
        st_tper = ""
        ' Only Lingua 0 (Italian) and 1 (English) set the captions. Any other value leaves the
        ' captions empty, but the report is still written with the bare values.
        Select Case Lingua
            Case 0 ' it
                st = " Report combattimento Categoria: "
                stcamp = " Campo di gara n°"
                st_resp = "  Resp.Sig.  "
                stA_Rosso = " Atleta Rosso: "
                stA_Blu = " Atleta Blu: "
                stcenter = " Arbitro Centrale Sig."
                stjudges = " Arbitro n°"
                stPBlu = " Punti validi BLU:   "
                st_amm = " Ammonizioni BLU:   "
                st_ded = " Ded.punto: "
                stPRosso = " Punti validi ROSSO: "
                st_amm_r = " Ammonizioni ROSSO: "
                st_ded_r = " Ded.punto: "
                stw = " Vincitore : "
                stwrr = " Impossibile memorizzare"
                st_tper = " Tempo perso F2F3: "
            Case 1 'eng
                st = " Report match Category: "
                stcamp = " Court n°"
                st_resp = "  Head of Court  "
                stA_Rosso = " Red Competitor: "
                stA_Blu = " Blu Competitor: "
                stcenter = " Referee:"
                stjudges = " Judge  n°"
                stPBlu = " Valid Points BLU: "
                st_amm = " Warnings BLU: "
                st_ded = " Ded.points: "
                stPRosso = " Valid Points RED: "
                st_amm_r = " Warnings RED: "
                st_ded_r = " Ded.points: "
                stw = " Winner : "
                stwrr = " Write file error"
                st_tper = " Lose time F2F3: "
        End Select
        ' The form's text is copied into the shared fields before any write, so both reports show
        ' what is on screen at this moment.
        ABLU = TextBox7.Text
        AROSSO = TextBox8.Text
        Arbitri(0) = TextBox5.Text
        Arbitri(1) = TextBox1.Text
        Arbitri(2) = TextBox2.Text
        Arbitri(3) = TextBox3.Text
        Arbitri(4) = TextBox4.Text
        Note = TextBox11.Text
        Categoria = TextBox9.Text
        Vincitore = TextBox10.Text
        ' Every write to Nome_file passes True, so each call adds a new block to a running log of
        ' matches. Nothing here catches an I/O error, so one that occurs is raised to the caller
        ' partway through the report.
        My.Computer.FileSystem.WriteAllText(Nome_file, "--- Match n°" & Nincontro & " ---" & vbCrLf, True)

        My.Computer.FileSystem.WriteAllText(Nome_file, DateString & "  " & TimeString & " " & st & Categoria & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Nome_file, stcamp & Campo & st_resp & RespCG & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Nome_file, stA_Blu & ABLU & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Nome_file, stA_Rosso & AROSSO & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Nome_file, stcenter & Arbitri(0) & vbCrLf, True)
        ' Arbitri(0) is the centre referee. Judges 1 to 4 are read from Arbitri(i), but their
        ' per-round scores come from index i - 1 of AB, AB2p, AB3p, AR, AR2p and AR3p. For
        ' example, judge 2 prints Arbitri(2) with AB(1).
        For i = 1 To 4
            My.Computer.FileSystem.WriteAllText(Nome_file, stjudges & i & "Sig." & Arbitri(i) & "  " & "Blu1P-" & AB(i - 1) & "  " & "Blu2P-" & AB2p(i - 1) & "  " & "Blu3P-" & AB3p(i - 1) & "  " & "Red1P-" & AR(i - 1) & "  " & "Red2P-" & AR2p(i - 1) & "  " & "Red3P-" & AR3p(i - 1) & vbCrLf, True)
        Next
        ' The event table is written only when events were recorded, one numbered line for each of
        ' ev(0) through ev(N_evento - 1).
        If N_evento > 0 Then
            My.Computer.FileSystem.WriteAllText(Nome_file, "   Rnd - tempo   -   Evento" & vbCrLf, True)
            For i = 0 To N_evento - 1
                My.Computer.FileSystem.WriteAllText(Nome_file, i & ")  " & ev(i).Round & "   " & ev(i).Min & ":" & ev(i).Sec & "." & ev(i).Dec & "     " & ev(i).Tipo & vbCrLf, True)

            Next
        End If
        My.Computer.FileSystem.WriteAllText(Nome_file, " Note : " & Note & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Nome_file, st_tper & TempoPerso & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Nome_file, stPBlu & Punti_blu & " " & st_amm & Amm_blu & " " & st_ded & Dedp_blu & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Nome_file, stPRosso & Punti_rosso & " " & st_amm_r & Amm_rosso & " " & st_ded_r & Dedp_rosso & vbCrLf, True)

        My.Computer.FileSystem.WriteAllText(Nome_file, stw & " " & Vincitore & vbCrLf, True)
        ' The underscore line separates this match from the next one appended to the same log.
        My.Computer.FileSystem.WriteAllText(Nome_file, "____________________________________________________________________________" & vbCrLf, True)

        ' This first write passes False, so UltimoMatch.TXT is overwritten and holds only the
        ' latest match. The writes after it append to that fresh file.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", "--- Match n°" & Nincontro & " ---" & vbCrLf, False)

        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", DateString & "  " & TimeString & " " & st & Categoria & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", stcamp & Campo & st_resp & RespCG & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", stA_Blu & ABLU & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", stA_Rosso & AROSSO & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", stcenter & Arbitri(0) & vbCrLf, True)
        For i = 1 To 4
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", stjudges & i & "Sig." & Arbitri(i) & "  " & "Blu1P-" & AB(i - 1) & "  " & "Blu2P-" & AB2p(i - 1) & "  " & "Blu3P-" & AB3p(i - 1) & "  " & "Red1P-" & AR(i - 1) & "  " & "Red2P-" & AR2p(i - 1) & "  " & "Red3P-" & AR3p(i - 1) & vbCrLf, True)

        Next
        If N_evento > 0 Then
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", "   Rnd - tempo   -   Evento" & vbCrLf, True)
            For i = 0 To N_evento - 1
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", i & ")  " & ev(i).Round & "   " & ev(i).Min & ":" & ev(i).Sec & "." & ev(i).Dec & "     " & ev(i).Tipo & vbCrLf, True)
            Next
        End If
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", " Note : " & Note & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", st_tper & TempoPerso & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", stPBlu & Punti_blu & " " & st_amm & Amm_blu & " " & st_ded & Dedp_blu & vbCrLf, True)
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", stPRosso & Punti_rosso & " " & st_amm_r & Amm_rosso & " " & st_ded_r & Dedp_rosso & vbCrLf, True)
        ' Unlike the log, this copy ends at the winner line, with no trailing line break and no
        ' separator line.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\UltimoMatch.TXT", stw & " " & Vincitore, True)

    End Sub


    ''' <summary>
    ''' Int(x * 0.5) counts one point for every two warnings. For example, 3 warnings give Int(1.5)
    ''' = 1 and 1 warning gives 0.
    ''' </summary>
    Sub CalcolaBluRosso()
        ' When PenPos is set, a side's deductions and warnings are added to the opponent's total.
        ' For example, Punti_blu = 5, Dedp_rosso = 1 and Amm_rosso = 3 give TotaleBlu = 5 + 1 + 1
        ' = 7.
        If PenPos Then
            TotaleBlu = Punti_blu + Dedp_rosso + Int(Amm_rosso * 0.5)
            TotaleRosso = Punti_rosso + Dedp_blu + Int(Amm_blu * 0.5)
        Else
            TotaleBlu = Punti_blu - Dedp_blu - Int(Amm_blu * 0.5)
            TotaleRosso = Punti_rosso - Dedp_rosso - Int(Amm_rosso * 0.5)
        End If
        ' The totals are shown both on MScr and on this form. MScr also gets PTRCRed and PTRCBlu,
        ' which are not computed here.
        MScr.Label2.Text = TotaleRosso
        MScr.Label1.Text = TotaleBlu
        MScr.Label25.Text = PTRCRed
        MScr.Label28.Text = PTRCBlu
        Label33.Text = TotaleRosso
        Label2.Text = TotaleBlu
        ' InviaDatiEXT runs only after every label has been updated.
        Call InviaDatiEXT()
    End Sub

End Class
