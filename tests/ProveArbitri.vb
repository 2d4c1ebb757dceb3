Imports System.Net.Sockets

''' <summary>
''' The judges' devices and the data server, through real TCP connections to the loaded Match.
''' </summary>
Public Class ProveArbitri
    Inherits ConMatch

    ''' <summary>
    ''' A device connects to the console's address, waits to be accepted, then sends its identity.
    ''' </summary>
    Private Function Collega(identita As String) As TcpClient
        Dim c As New TcpClient
        c.Connect(localAddr, Porta)
        ' Attendi's result is ignored here, so the identity is still sent after at most 3 s even
        ' if cliente never grows, and the failure shows up later in the calling test.
        Dim n = cliente.Length
        Attendi(Function() cliente.Length > n)
        Invia(c, identita)
        Return c
    End Function

    Private Sub Invia(c As TcpClient, testo As String)
        ' testo.Length counts characters while the bytes are UTF-8; the count is right because
        ' every identity and key letter sent here is a single ASCII character.
        c.GetStream().Write(Text.Encoding.UTF8.GetBytes(testo), 0, testo.Length)
    End Sub

    ''' <summary>
    ''' The data server, then judges 1 to 3; Start Round once they are all in.
    ''' </summary>
    Private Function CollegaTuttiEAvvia() As TcpClient()
        ' The data server connects first and is expected at index 0 of the console's connections
        ' (ServerIndex starts at 999 in ConMatch), so c(0) is the data server and c(1) to c(3) are
        ' judges x, y and w.
        Dim server = Collega("P")
        Attendi(Function() ServerIndex = 0)
        Dim giudici = {server, Collega("x"), Collega("y"), Collega("w")}
        ' The assertion on Attendi makes a missing judge fail here, not later in the calling test.
        ' Start Round is expected to enable only when the judges are in.
        Assert.True(Attendi(Function() m.Command6.Enabled))
        m.Command6.PerformClick()
        Return giudici
    End Function

    <Fact>
    Public Sub Collegamento_identita_server_dati_errore_e_Inizio_Round_abilitato()
        Dim server = Collega("P")
        Assert.True(Attendi(Function() ServerIndex = 0))
        ' The letter k is not one of P, x, y, w or z, so the console is expected to raise its
        ' recognition error dialog, which Dialoghi notes in Messaggi.
        Collega("k")
        Assert.True(Attendi(Function() Messaggi.Contains("Errore riconoscimento arbitro")))
        Collega("x")
        Collega("y")
        ' After x and y, both judge boxes are expected green while Start Round stays disabled;
        ' only the third judge, w, enables it.
        Assert.True(Attendi(Function() m.GroupBox2.BackColor = Color.LightGreen))
        Assert.Equal(Color.LightGreen, m.GroupBox1.BackColor)
        Assert.False(m.Command6.Enabled)
        Collega("w")
        Assert.True(Attendi(Function() m.Command6.Enabled))
        Assert.Contains("Server Esterno gestione Dati OK", Messaggi)
        Assert.Contains("Arbitro 3 OK", Messaggi)
        Assert.Contains("Tutti gli arbitri sono connessi", Messaggi)
        Assert.False(m.TimerServer1.Enabled)
    End Sub

    <Fact>
    Public Sub Pressioni_dei_giudici_segnano_un_punto()
        Dim c = CollegaTuttiEAvvia()
        ' Judge x sends A and judge y sends I, the same blue 1-point press from two judges. With
        ' three judges, two agreeing presses are enough for one point.
        Invia(c(1), "A")
        Invia(c(2), "I")
        Assert.True(Attendi(Function() Punti_blu = 1))
        Assert.Equal("1", m.Label2.Text)
        Assert.Equal("1", m.Label32.Text)
        Assert.True(MScr.Label31.Visible And MScr.Label32.Visible And Not MScr.Label33.Visible)
    End Sub

    <Fact>
    Public Sub Il_server_dati_riceve_la_riga_del_punteggio()
        Dim c = CollegaTuttiEAvvia()
        ' Red is set to 2 through NumericUpDown4, which is expected to make the console send a new
        ' score line to the data server.
        m.NumericUpDown4.Value = 2
        Dim ricevuto = ""
        ' Bytes are read only while Available is above zero, so the lambda never blocks and
        ' Attendi keeps pumping the UI between reads.
        Assert.True(Attendi(Function()
                                Do While c(0).Available > 0
                                    ricevuto &= ChrW(c(0).GetStream().ReadByte())
                                Loop
                                Return ricevuto.Contains("BLU:0-0-0 RED:2-0-0")
                            End Function))
        ' Score lines arrive with no separator. The first line, from Start Round, shows 0-0-0 for
        ' both sides and runs straight into the next Round1 line; ServerDati splits on the same
        ' Round prefix.
        Assert.StartsWith("Round1 0:0 BLU:0-0-0 RED:0-0-0Round1 ", ricevuto)
    End Sub

    <Fact>
    Public Sub Un_giudice_muto_per_un_periodo_diventa_arancione_e_si_offre_la_riconnessione()
        Dim c = CollegaTuttiEAvvia()
        ' A 1 s check period lets the silence check fire within Attendi's 3 s window.
        m.TimerUdG_OK.Interval = 1000
        ' Judge 1 (x) sends nothing after its identity, so UdgOK(1) is expected to drop to False.
        Assert.True(Attendi(Function() Not UdgOK(1)))
        ' Judges y and w resend their identity letters, as a keep-alive does in Arbitro, so only
        ' judge 1's box should turn orange.
        Invia(c(2), "y")
        Invia(c(3), "w")
        Assert.True(Attendi(Function() m.GroupBox1.BackColor = Color.Orange))
        ' The last three dialogs, each answered Yes by Dialoghi, are the problem notice, the
        ' reconnect offer and the reminder to restart the clock.
        Assert.Equal({"Problema Udg.1", "Vuoi Riconettere un arbitro ?", "Ricorda di fare ripartire il timer dopo la riconnessione"}, Messaggi.Skip(Messaggi.Count - 3))
        Assert.Equal(Color.LightGreen, m.GroupBox2.BackColor)
        Assert.Equal(Color.LightGreen, m.GroupBox3.BackColor)
        ' A Yes to the reconnect offer is expected to stop the round clock Timer1 and restart
        ' TimerServer1 for new connections.
        Assert.True(m.TimerServer1.Enabled And Not m.Timer1.Enabled)
    End Sub
End Class

''' <summary>
''' GestisceRX's rules, on the characters as LeggiDatiAdroid leaves them in DatiLetti.
''' </summary>
Public Class ProveGestisceRX
    Inherits ConMatch

    ''' <summary>
    ''' Characters go straight into DatiLetti and GestisceRX runs on them at once, with no socket,
    ''' so each call's effect can be checked on the next line.
    ''' </summary>
    Private Sub Ricevi(dati As String)
        DatiLetti = dati
        m.GestisceRX()
    End Sub

    <Theory>
    <InlineData(1, "A", 1)>
    <InlineData(3, "A", 0)>
    <InlineData(3, "AI", 1)>
    <InlineData(4, "AI", 0)>
    <InlineData(4, "AIQ", 1)>
    <InlineData(3, "AA", 0)>
    Public Sub Accordo_di_NumArb_meno_uno_giudici(arbitri As Short, dati As String, punti As Integer)
        NumArb = arbitri
        ' NumArb is set before AvviaRound, which enables Start Round with no judge connected.
        AvviaRound()
        Ricevi(dati)
        Assert.Equal(punti, Punti_blu)
    End Sub

    <Fact>
    Public Sub Pressioni_da_2_e_3_punti()
        ' B with J scores blue 2 and C with K adds blue 3, so 2 + 3 = 5; F with N scores red 3.
        AvviaRound()
        Ricevi("BJ")
        Assert.Equal(2, Punti_blu)
        Ricevi("CK")
        Assert.Equal(5, Punti_blu)
        Assert.Equal("5", m.Label2.Text)
        Ricevi("FN")
        Assert.Equal(3, Punti_rosso)
        Assert.Equal("3", MScr.Label2.Text)
        Assert.Equal(Color.Yellow, m.Label_A2R3.ForeColor)
    End Sub

    <Fact>
    Public Sub Le_pressioni_scadono_dopo_ValPt()
        ' With ValPt at 2, judge 1's red press D expires from Red1(0). L from judge 2 alone then
        ' scores nothing, but T from judge 3 pairs with the still fresh L for one point.
        ValPt = 2
        AvviaRound()
        Ricevi("D")
        Assert.True(Attendi(Function() Red1(0) = 0))
        Ricevi("L")
        Assert.Equal(0, Punti_rosso)
        Ricevi("T")
        Assert.Equal(1, Punti_rosso)
    End Sub

    <Fact>
    Public Sub Stop_e_Start_dal_flusso()
        AvviaRound()
        Ricevi("<AI")
        Assert.False(m.Timer1.Enabled)
        Assert.Equal(0, Punti_blu)
        Ricevi(">")
        Assert.True(m.Timer1.Enabled)
        Ricevi("AI")
        Assert.Equal(1, Punti_blu)
    End Sub

    <Fact>
    Public Sub Carattere_sconosciuto_registrato()
        ' No event exists yet, so the unknown character is logged at ev(0), framed in asterisks.
        Ricevi("#")
        Assert.Equal("Car sconosciuto", m.Label3.Text)
        Assert.Equal("***#***", ev(0).Tipo)
    End Sub
End Class
