' Match is a Windows form, and this part of it turns received characters into score events.
' GestisceRX empties VAR_GLOB.DatiLetti one character at a time. Each recognised code stands for
' one of four inputs (A1 to A4), a blue or red side and a tier (1, 2 or 3). For each one it raises
' a per-input counter and its yellow label, logs the event through TempoEvento and starts that
' tier's timer. After every character, a vote over the four inputs of each tier and side compares
' the count of inputs with pending hits against VAR_GLOB.NumArb, and may call punto_blu or
' punto_rosso. The buttons and InviaDatiEXT share the same VAR_GLOB clock and score fields, and
' InviaDatiEXT sends a text summary of them to an external stream.
Partial Class Match
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses on the Click methods further down attach to
    ''' whatever button instance is assigned to each field.
    ''' </summary>
    Public WithEvents Command20 As System.Windows.Forms.Button
    Public WithEvents Command19 As System.Windows.Forms.Button
    Public WithEvents Command18 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents Command14 As System.Windows.Forms.Button

    ''' <summary>
    ''' InitializeComponent has to run before any code touches the form's controls, so the
    ''' constructor does nothing else.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Child components are released only on an explicit Dispose (Disposing True), not from a
        ' finalizer, and the base form is disposed last.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

#Region "Meth Gest"
    ''' <summary>
    ''' Runs until DatiLetti is empty and removes one character per pass, so a buffer of five
    ''' characters gives five passes, each followed by all six vote checks.
    ''' </summary>
    Public Sub GestisceRX()
        Dim i As Short
        Dim conta As Short
        Dim testo As String = ""
        Dim messErr As String = ""
        Dim messKey As String = ""
        ' Lingua 0 selects the Italian texts and 1 the English ones; only messKey is read further
        ' down, when an unknown character arrives.
        Select Case VAR_GLOB.Lingua
            Case 0
                testo = "Cambiare Batteria URP o controllare cavi alimentatore"
                messErr = "Attenzione possibile problema sul pulsante arbitro n°"
                messKey = "Car sconosciuto"
            Case 1
                testo = "Battery low or check power supply connections"
                messErr = "Warning possible problem on buttons judge n°"
                messKey = "Receive error"
        End Select


        ' The loop ends only when the character removal below shortens the buffer to length zero;
        ' every branch of the Select falls through to that removal, unknown characters included.
        Do While VAR_GLOB.DatiLetti.Length <> 0
            ' Only the first character is examined; each COD_ constant maps to exactly one input,
            ' side and tier.
            Select Case VAR_GLOB.DatiLetti(0)

                ' Every score case follows this pattern: AB(n) is a running display total that is
                ' never lowered here, while Blu1(n) is a pending-hit count that the vote below
                ' uses up. Index 0 to 3 matches inputs A1 to A4.
                Case COD_A1B1
                    VAR_GLOB.AB(0) = VAR_GLOB.AB(0) + 1
                    Me.Label30.Text = VAR_GLOB.AB(0)

                    Me.Label30.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    ' VisUdgAct already returns at once when showUdG is False, so both the timer
                    ' and the MScr label depend on the same flag.
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label31.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A1-Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu1(0) = VAR_GLOB.Blu1(0) + 1
                    ' Blue tier 1 restarts Timer5. The other groups use their own timers: red tier
                    ' 1 uses Timer7, blue tier 2 Timer8, red tier 2 Timer9, blue tier 3 Timer13
                    ' and red tier 3 Timer14.
                    Timer5.Enabled = True '*3

                Case COD_A2B1
                    VAR_GLOB.AB(1) = VAR_GLOB.AB(1) + 1
                    Me.Label32.Text = VAR_GLOB.AB(1)
                    Me.Label32.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label32.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A2-Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu1(1) = VAR_GLOB.Blu1(1) + 1
                    Timer5.Enabled = True '*3

                Case COD_A3B1
                    VAR_GLOB.AB(2) = VAR_GLOB.AB(2) + 1
                    Me.Label34.Text = VAR_GLOB.AB(2)
                    Me.Label34.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label33.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A3-Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu1(2) = VAR_GLOB.Blu1(2) + 1
                    Timer5.Enabled = True '*3

                Case COD_A4B1
                    VAR_GLOB.AB(3) = VAR_GLOB.AB(3) + 1
                    Me.Label35.Text = VAR_GLOB.AB(3)
                    Me.Label35.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label34.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A4-Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu1(3) = VAR_GLOB.Blu1(3) + 1
                    Timer5.Enabled = True '*3

                ' The red cases mirror the blue ones with AR, Red1 and Timer7. The MScr label
                ' follows the input and not the side, so A1 blue and A1 red both show
                ' MScr.Label31.
                Case COD_A1R1
                    VAR_GLOB.AR(0) = VAR_GLOB.AR(0) + 1
                    Me.Label36.Text = VAR_GLOB.AR(0)
                    Me.Label36.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label31.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A1-RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red1(0) = VAR_GLOB.Red1(0) + 1
                    Timer7.Enabled = True


                Case COD_A2R1
                    VAR_GLOB.AR(1) = VAR_GLOB.AR(1) + 1
                    Me.Label37.Text = VAR_GLOB.AR(1)
                    Me.Label37.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label32.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A2-RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red1(1) = VAR_GLOB.Red1(1) + 1
                    Timer7.Enabled = True

                Case COD_A3R1
                    VAR_GLOB.AR(2) = VAR_GLOB.AR(2) + 1
                    Me.Label38.Text = VAR_GLOB.AR(2)
                    Me.Label38.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label33.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A3-RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red1(2) = VAR_GLOB.Red1(2) + 1
                    Timer7.Enabled = True

                Case COD_A4R1
                    VAR_GLOB.AR(3) = VAR_GLOB.AR(3) + 1
                    Me.Label39.Text = VAR_GLOB.AR(3)
                    Me.Label39.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label34.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A4-RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red1(3) = VAR_GLOB.Red1(3) + 1
                    Timer7.Enabled = True

                ' Tier 2 keeps its own totals in AB2p/AR2p and its pending hits in Blu2/Red2, so a
                ' tier-2 press never counts toward a tier-1 vote.
                Case COD_A1B2
                    VAR_GLOB.AB2p(0) = VAR_GLOB.AB2p(0) + 1
                    Me.Label40.Text = VAR_GLOB.AB2p(0)
                    Me.Label40.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label31.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A1-2Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu2(0) = VAR_GLOB.Blu2(0) + 1
                    Timer8.Enabled = True

                Case COD_A2B2
                    VAR_GLOB.AB2p(1) = VAR_GLOB.AB2p(1) + 1
                    Me.Label41.Text = VAR_GLOB.AB2p(1)
                    Me.Label41.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label32.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A2-2Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu2(1) = VAR_GLOB.Blu2(1) + 1
                    Timer8.Enabled = True

                Case COD_A3B2
                    VAR_GLOB.AB2p(2) = VAR_GLOB.AB2p(2) + 1
                    Me.Label42.Text = VAR_GLOB.AB2p(2)
                    Me.Label42.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label33.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A3-2Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu2(2) = VAR_GLOB.Blu2(2) + 1

                    Timer8.Enabled = True

                Case COD_A4B2
                    VAR_GLOB.AB2p(3) = VAR_GLOB.AB2p(3) + 1
                    Me.Label43.Text = VAR_GLOB.AB2p(3)
                    Me.Label43.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label34.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A4-2Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu2(3) = VAR_GLOB.Blu2(3) + 1

                    Timer8.Enabled = True

                Case COD_A1R2
                    VAR_GLOB.AR2p(0) = VAR_GLOB.AR2p(0) + 1
                    Me.Label44.Text = VAR_GLOB.AR2p(0)
                    Me.Label44.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label31.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A1-2RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red2(0) = VAR_GLOB.Red2(0) + 1
                    Timer9.Enabled = True

                Case COD_A2R2
                    VAR_GLOB.AR2p(1) = VAR_GLOB.AR2p(1) + 1
                    Me.Label45.Text = VAR_GLOB.AR2p(1)
                    Me.Label45.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label32.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A2-2RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red2(1) = VAR_GLOB.Red2(1) + 1
                    Timer9.Enabled = True

                Case COD_A3R2
                    VAR_GLOB.AR2p(2) = VAR_GLOB.AR2p(2) + 1
                    Me.Label46.Text = VAR_GLOB.AR2p(2)
                    Me.Label46.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label33.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A3-2RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red2(2) = VAR_GLOB.Red2(2) + 1
                    Timer9.Enabled = True

                Case COD_A4R2
                    VAR_GLOB.AR2p(3) = VAR_GLOB.AR2p(3) + 1
                    Me.Label47.Text = VAR_GLOB.AR2p(3)
                    Me.Label47.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label34.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A4-2RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red2(3) = VAR_GLOB.Red2(3) + 1
                    Timer9.Enabled = True

                ' Tier 3 uses the Label_AxBy and Label_AxRy labels, AB3p/AR3p for totals and
                ' Blu3/Red3 for pending hits.
                Case COD_A1B3
                    VAR_GLOB.AB3p(0) = VAR_GLOB.AB3p(0) + 1
                    Me.Label_A1B3.Text = VAR_GLOB.AB3p(0)
                    Me.Label_A1B3.ForeColor = Color.Yellow

                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label31.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A1-3Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu3(0) = VAR_GLOB.Blu3(0) + 1
                    Timer13.Enabled = True

                Case COD_A2B3
                    VAR_GLOB.AB3p(1) = VAR_GLOB.AB3p(1) + 1
                    Me.Label_A2B3.Text = VAR_GLOB.AB3p(1)
                    Me.Label_A2B3.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label32.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A2-3Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu3(1) = VAR_GLOB.Blu3(1) + 1
                    Timer13.Enabled = True

                Case COD_A3B3
                    VAR_GLOB.AB3p(2) = VAR_GLOB.AB3p(2) + 1
                    Me.Label_A3B3.Text = VAR_GLOB.AB3p(2)
                    Me.Label_A3B3.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label33.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A3-3Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu3(2) = VAR_GLOB.Blu3(2) + 1
                    Timer13.Enabled = True

                Case COD_A4B3
                    VAR_GLOB.AB3p(3) = VAR_GLOB.AB3p(3) + 1
                    Me.Label_A4B3.Text = VAR_GLOB.AB3p(3)
                    Me.Label_A4B3.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label34.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A4-3Blu")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Blu3(3) = VAR_GLOB.Blu3(3) + 1
                    Timer13.Enabled = True

                Case COD_A1R3
                    VAR_GLOB.AR3p(0) = VAR_GLOB.AR3p(0) + 1
                    Me.Label_A1R3.Text = VAR_GLOB.AR3p(0)
                    Me.Label_A1R3.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label31.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A1-3RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red3(0) = VAR_GLOB.Red3(0) + 1
                    Timer14.Enabled = True

                Case COD_A2R3
                    VAR_GLOB.AR3p(1) = VAR_GLOB.AR3p(1) + 1
                    Me.Label_A2R3.Text = VAR_GLOB.AR3p(1)
                    Me.Label_A2R3.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label32.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A2-3RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red3(1) = VAR_GLOB.Red3(1) + 1
                    Timer14.Enabled = True

                Case COD_A3R3
                    VAR_GLOB.AR3p(2) = VAR_GLOB.AR3p(2) + 1
                    Me.Label_A3R3.Text = VAR_GLOB.AR3p(2)
                    Me.Label_A3R3.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label33.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A3-3RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red3(2) = VAR_GLOB.Red3(2) + 1
                    Timer14.Enabled = True

                Case COD_A4R3
                    VAR_GLOB.AR3p(3) = VAR_GLOB.AR3p(3) + 1
                    Me.Label_A4R3.Text = VAR_GLOB.AR3p(3)
                    Me.Label_A4R3.ForeColor = Color.Yellow
                    '------verifica gestione udg-----
                    Call VisUdgAct()
                    If VAR_GLOB.showUdG = True Then
                        MScr.Label34.Visible = True
                    End If
                    '-----stampa evento su listbox-----
                    Call TempoEvento("A4-3RED")
                    '-----aggiorna point-------------------

                    VAR_GLOB.Red3(3) = VAR_GLOB.Red3(3) + 1
                    Timer14.Enabled = True

                ' UdgOK is indexed 1 to 4 for inputs A1 to A4, unlike the 0-based counter arrays
                ' above.
                Case COD_A1_OK 'UDG1
                    VAR_GLOB.UdgOK(1) = True

                Case COD_A2_OK 'UDG2
                    VAR_GLOB.UdgOK(2) = True

                Case COD_A3_OK 'UDG3
                    VAR_GLOB.UdgOK(3) = True

                Case COD_A4_OK 'UDG4
                    VAR_GLOB.UdgOK(4) = True

                ' These codes call the same Stop_time and Start_time that Command2 and Command3
                ' call, so a received code and a button press have the same effect on the clock.
                Case ChStopTime 'verifica time
                    Call Stop_time()

                Case ChStartTime
                    Call Start_time()

                ' CarNotRic logs a fixed marker and does not change Label3.
                Case CarNotRic
                    Call TempoEvento("***" & "???" & "***")

                ' Any character that matches no code shows messKey on Label3 and logs the raw
                ' character between asterisks, so it still shows up in the event list.
                Case Else
                    Me.Label3.Text = messKey
                    Call TempoEvento("***" & VAR_GLOB.DatiLetti(0) & "***")
            End Select

            ' Mid is 1-based, so starting at position 2 drops exactly the first character; on a
            ' one-character buffer it returns an empty string and the loop ends.
            VAR_GLOB.DatiLetti = Mid(VAR_GLOB.DatiLetti, 2)

            '-----verifica2 e cancellazione colpi da blok
            conta = 0
            For i = 0 To 3
                If VAR_GLOB.Blu1(i) <> 0 Then
                    conta = conta + 1
                End If
            Next
            ' A NumArb of 1 with two inputs pending gives conta 2, and since neither clause holds,
            ' no point is scored until those hits are used up some other way.
            If (conta >= (VAR_GLOB.NumArb - 1) And VAR_GLOB.NumArb > 1) Or (VAR_GLOB.NumArb = 1 And conta = 1) Then
                Call punto_blu()
                ' Each pending input loses one hit, not all of them. Blu1 = {2,1,0,0} with NumArb
                ' 3 scores and becomes {1,0,0,0}; the next check then finds conta 1 and waits for
                ' more presses.
                For i = 0 To 3
                    If VAR_GLOB.Blu1(i) > 0 Then VAR_GLOB.Blu1(i) = VAR_GLOB.Blu1(i) - 1
                Next
            End If

            conta = 0
            For i = 0 To 3
                If VAR_GLOB.Red1(i) <> 0 Then
                    conta = conta + 1
                End If
            Next
            ' Same rule for red tier 1, scored through punto_rosso. Each of the six checks is
            ' independent, so a single character can lead to points in more than one check.
            If (conta >= (VAR_GLOB.NumArb - 1) And VAR_GLOB.NumArb > 1) Or (VAR_GLOB.NumArb = 1 And conta = 1) Then
                Call punto_rosso()
                For i = 0 To 3
                    If VAR_GLOB.Red1(i) > 0 Then VAR_GLOB.Red1(i) = VAR_GLOB.Red1(i) - 1
                Next
            End If

            conta = 0
            For i = 0 To 3
                If VAR_GLOB.Blu2(i) <> 0 Then
                    conta = conta + 1
                End If
            Next
            ' Doppio_blu is set before punto_blu is called, so the flag is already in place during
            ' that call for a tier-2 blue point.
            If (conta >= (VAR_GLOB.NumArb - 1) And VAR_GLOB.NumArb > 1) Or (VAR_GLOB.NumArb = 1 And conta = 1) Then
                VAR_GLOB.Doppio_blu = True
                Call punto_blu()
                For i = 0 To 3
                    If VAR_GLOB.Blu2(i) > 0 Then VAR_GLOB.Blu2(i) = VAR_GLOB.Blu2(i) - 1
                Next
            End If


            conta = 0
            For i = 0 To 3
                If VAR_GLOB.Red2(i) <> 0 Then
                    conta = conta + 1
                End If
            Next
            ' Red tier 2 sets Doppio_rosso before punto_rosso, in the same order as the blue
            ' tier-2 check.
            If (conta >= (VAR_GLOB.NumArb - 1) And VAR_GLOB.NumArb > 1) Or (VAR_GLOB.NumArb = 1 And conta = 1) Then
                VAR_GLOB.Doppio_rosso = True
                Call punto_rosso()
                For i = 0 To 3
                    If VAR_GLOB.Red2(i) > 0 Then VAR_GLOB.Red2(i) = VAR_GLOB.Red2(i) - 1
                Next
            End If


            conta = 0
            For i = 0 To 3
                If VAR_GLOB.Blu3(i) <> 0 Then
                    conta = conta + 1
                End If
            Next
            ' Triplo_blu marks a tier-3 blue point and is set before punto_blu runs; the pending
            ' Blu3 hits are then lowered by one each.
            If (conta >= (VAR_GLOB.NumArb - 1) And VAR_GLOB.NumArb > 1) Or (VAR_GLOB.NumArb = 1 And conta = 1) Then
                VAR_GLOB.Triplo_blu = True
                Call punto_blu()
                For i = 0 To 3
                    If VAR_GLOB.Blu3(i) > 0 Then VAR_GLOB.Blu3(i) = VAR_GLOB.Blu3(i) - 1
                Next
            End If

            conta = 0
            For i = 0 To 3
                If VAR_GLOB.Red3(i) <> 0 Then
                    conta = conta + 1
                End If
            Next
            ' Triplo_rosso is set before punto_rosso for a tier-3 red point, matching the other
            ' tiers.
            If (conta >= (VAR_GLOB.NumArb - 1) And VAR_GLOB.NumArb > 1) Or (VAR_GLOB.NumArb = 1 And conta = 1) Then
                VAR_GLOB.Triplo_rosso = True
                Call punto_rosso()
                For i = 0 To 3
                    If VAR_GLOB.Red3(i) > 0 Then VAR_GLOB.Red3(i) = VAR_GLOB.Red3(i) - 1
                Next
            End If

        Loop

    End Sub
#End Region


#Region "Update Point"
    ''' <summary>
    ''' Timer10 is switched off first, and then the two labels on this form and the two on MScr get
    ''' back the same OriginalColor colour.
    ''' </summary>
    Sub StopFlash()
        Timer10.Enabled = False
        '---stoppa lampeggio UDG 1-2--
        Me.Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(OriginalColor)
        ' OriginalColor is OLE colour &H00FFFF in BGR order, which is red 255, green 255, blue 0: yellow.
        Me.Label33.ForeColor = System.Drawing.ColorTranslator.FromOle(OriginalColor)
        MScr.Label1.ForeColor = System.Drawing.ColorTranslator.FromOle(OriginalColor)
        MScr.Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(OriginalColor)

    End Sub

    ''' <summary>
    ''' Does nothing when showUdG is False. Otherwise Timer3 runs for Durata_pulsanti seconds plus 2
    ''' ms; for example, Durata_pulsanti 3 gives an Interval of 3002.
    ''' </summary>
    Sub VisUdgAct()
        If VAR_GLOB.showUdG = False Then Exit Sub
        Timer3.Interval = (VAR_GLOB.Durata_pulsanti * 1000) + 2
        Timer3.Enabled = True
    End Sub


    ''' <summary>
    ''' Builds one text record from the clock and the two score triples and writes it to
    ''' VAR_GLOB.flusso at ServerIndex. A ServerIndex of 999 skips sending altogether.
    ''' </summary>
    Sub InviaDatiEXT()
        'aggiorna datamatch esterno
        If VAR_GLOB.ServerIndex = 999 Then
            Return
        End If
        Dim dados_tx As String
        Dim msg() As Byte
        ' Example: round 2 at 1 minute 5 seconds, blue 3/0/1 and red 2/1/0 gives "Round2 1:5
        ' BLU:3-0-1 RED:2-1-0". ToString adds no zero padding, and no newline or separator follows
        ' the text.
        dados_tx = "Round" & VAR_GLOB.round.ToString & " " & VAR_GLOB.minuti.ToString & ":" & VAR_GLOB.secondi.ToString & " BLU:" & VAR_GLOB.Punti_blu.ToString & "-" & VAR_GLOB.Dedp_blu.ToString & "-" & VAR_GLOB.Amm_blu.ToString & " RED:" & VAR_GLOB.Punti_rosso.ToString & "-" & VAR_GLOB.Dedp_rosso.ToString & "-" & VAR_GLOB.Amm_rosso.ToString
        ' The record is sent as UTF-8 bytes, and the full byte count is passed to Write so the
        ' whole record goes out in one call.
        msg = System.Text.Encoding.UTF8.GetBytes(dados_tx)
        ' Any exception from the write is shown in a message box and then absorbed, so callers
        ' continue as if the send had worked.
        Try
            Call VAR_GLOB.flusso(VAR_GLOB.ServerIndex).Write(msg, 0, msg.Length)
        Catch ex As Exception
            MsgBox("errore invio dati a server esterno")
        End Try

    End Sub




#End Region

    ''' <summary>
    ''' Same effect as receiving ChStopTime in GestisceRX.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Stop_time()
    End Sub

    ''' <summary>
    ''' Same effect as receiving ChStartTime in GestisceRX.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Start_time()
    End Sub

    ''' <summary>
    ''' Only the clock fields are zeroed here; no label is updated in this handler.
    ''' </summary>
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
        VAR_GLOB.minuti = 0 : VAR_GLOB.secondi = 0 : VAR_GLOB.decimi = 0
    End Sub

    ''' <summary>
    ''' Command18 and Command20 form a pair that turns Timer4 on and off.
    ''' </summary>
    Private Sub Command18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command18.Click
        Timer4.Enabled = True
    End Sub

    Private Sub Command20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command20.Click
        Timer4.Enabled = False
    End Sub

    ''' <summary>
    ''' This is the form's own Label31, separate from the MScr.Label31 that GestisceRX shows for
    ''' input A1.
    ''' </summary>
    Private Sub Command19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command19.Click
        Label8.Text = "0"
        Label31.Visible = False
    End Sub

    ''' <summary>
    ''' Resets the pause counter and its label together so that they stay consistent.
    ''' </summary>
    Private Sub Command14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command14.Click
        VAR_GLOB.secondi_pausa = 0
        Label19.Text = "0"
    End Sub

End Class
