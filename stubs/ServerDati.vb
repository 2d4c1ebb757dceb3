''' <summary>
''' Stand-in for the external data server: once connected and identified with "P" (Arbitro.Main),
''' it prints each score line the console sends, one line per "Round...", until the console closes.
''' </summary>
Module ServerDati
    Sub Ricevi(flusso As NetworkStream)
        Dim dati(4095) As Byte
        Dim n = flusso.Read(dati, 0, dati.Length)
        Do While n > 0
            For Each riga In Text.RegularExpressions.Regex.Split(Encoding.UTF8.GetString(dati, 0, n), "(?=Round)")
                If riga <> "" Then Console.WriteLine(riga)
            Next
            n = flusso.Read(dati, 0, dati.Length)
        Loop
    End Sub
End Module
