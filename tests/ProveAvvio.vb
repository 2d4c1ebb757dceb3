Imports System.Net.Sockets

Public Class ProveAvvio
    Inherits ConMatch

    <Fact>
    Public Sub Avvio_testi_nella_lingua_tabellone_e_server_sulla_porta_8888()
        Assert.Equal("Tempo", m.Frame2.Text)
        Assert.Equal("&Inizio Round", m.Command6.Text)
        Assert.False(m.Command6.Enabled)
        Assert.Contains("Effettuare i collegamento di tutti i dispositivi degli UdG", Messaggi)
        Assert.True(MScr.Visible)
        ' Pending becomes true when a connection is waiting at localAddr on Porta. This shows
        ' Match_Load started the listener, and nothing accepts the connection.
        Using c As New TcpClient
            c.Connect(localAddr, Porta)
            Assert.True(Attendi(Function() servitore.Pending))
        End Using
    End Sub
End Class
