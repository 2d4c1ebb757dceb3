''' <summary>
''' Stand-in for a corner judge's device (a phone in the field). It connects to the console's
''' address on port 8888 (the second argument, else the address the host name resolves to), sends
''' its identity character alone (the first argument: x, y, w, z for judges 1 to 4), then each
''' character typed on its standard input, and its identity character again every 5 s as its
''' keep-alive. With "P" as identity it stands in for the external data server instead.
''' </summary>
Module Arbitro
    Sub Main(args As String())
        Dim indirizzo As String = If(args.Length > 1, args(1), Net.Dns.GetHostEntry(Net.Dns.GetHostName()).AddressList(0).ToString())
        Dim c As New TcpClient(indirizzo, 8888)
        Dim flusso = c.GetStream()
        Dim identita = Encoding.UTF8.GetBytes(args(0))
        flusso.Write(identita, 0, identita.Length)
        If args(0) = "P" Then
            ServerDati.Ricevi(flusso)
            Return
        End If
        Dim vivo As New Threading.Timer(Sub()
                                            SyncLock flusso
                                                flusso.Write(identita, 0, identita.Length)
                                            End SyncLock
                                        End Sub, Nothing, 5000, 5000)
        Dim car = Console.Read()
        Do While car >= 0
            If car <> 10 And car <> 13 Then
                SyncLock flusso
                    flusso.Write(Encoding.UTF8.GetBytes(ChrW(car)), 0, 1)
                End SyncLock
            End If
            car = Console.Read()
        Loop
        vivo.Dispose()
        c.Close()
    End Sub
End Module
