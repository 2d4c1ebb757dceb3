''' <summary>
''' Builds a plain-text match report from the shared VAR_GLOB state into txtDocument when the form
''' loads. It also lets the user print, preview and set up pages for that text, open the history
''' file named by VAR_GLOB.Nome_file, or reset that file to a single header line. Every print path
''' hands PrintDocument1 to a dialog, and pagination then happens in pdoc_PrintPage. pdoc_PrintPage
''' keeps its position in the nNextpointer field between page events. Page setup changes
''' DefaultPageSettings, which pdoc_PrintPage reads for the paper size, margins and orientation.
''' </summary>
Friend Class Report
	Inherits System.Windows.Forms.Form
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The document is assigned before the dialog opens, so the printer chosen in the dialog
        ' applies to PrintDocument1.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
	End Sub
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' Any error raised by Shell, such as notepad.exe not being at this fixed path, jumps to L0
		' and shows the message instead of failing.
		On Error GoTo L0
		Dim comando As String
		comando = "c:\windows\notepad.exe " & VAR_GLOB.Nome_file
		Shell(comando, AppWinStyle.NormalFocus)
		Exit Sub
L0: 
		MsgBox("Non presente NOTEPAD sul PC")
	End Sub
    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim mess, titolo, risp As String
        Dim tipo_bottone As String
        mess = ""
        titolo = ""
        risp = ""
        tipo_bottone = ""
        ' Only Lingua 0 and 1 set a message; 2, 3, 4 and any other value leave mess empty, so the
        ' confirmation box shows only its title and buttons.
        Select Case VAR_GLOB.Lingua
            Case 0
                mess = "Confermi azzeramento file Storico " & VAR_GLOB.Nome_file & "?"
            Case 1
                mess = "Do you confirm clear file " & VAR_GLOB.Nome_file & "?"

            Case 2
            Case 3
            Case 4
        End Select
        ' Yes/No buttons with the second button (No) as default and a question icon, so pressing
        ' Enter does not clear the file.
        tipo_bottone = vbYesNo + vbDefaultButton2 + vbQuestion
        titolo = "Azzera Storico"
        risp = MsgBox(mess, tipo_bottone, titolo)
        If risp = vbYes Then


            ' Append is False, so the whole history file is overwritten with just this one header
            ' line and all earlier content is lost.
            My.Computer.FileSystem.WriteAllText(VAR_GLOB.Nome_file, "*************** FILE STORICO  " & VAR_GLOB.Nome_file & " ***************" & vbCrLf, False)
        End If
    End Sub
    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Repeats the confirmation and reset steps of Command5_Click for the menu entry, with the same
    ''' language handling and overwrite.
    ''' </summary>
    Private Sub AzzeraStoricoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AzzeraStoricoToolStripMenuItem.Click
        Dim mess, titolo, risp As String
        Dim tipo_bottone As String
        mess = ""
        titolo = ""
        risp = ""
        tipo_bottone = ""
        Select Case VAR_GLOB.Lingua
            Case 0
                mess = "Confermi azzeramento file Storico " & VAR_GLOB.Nome_file & "?"
            Case 1
                mess = "Do you confirm clear file " & VAR_GLOB.Nome_file & "?"

            Case 2
            Case 3
            Case 4
        End Select
        tipo_bottone = vbYesNo + vbDefaultButton2 + vbQuestion
        titolo = "Azzera Storico"
        risp = MsgBox(mess, tipo_bottone, titolo)
        If risp = vbYes Then


            My.Computer.FileSystem.WriteAllText(VAR_GLOB.Nome_file, "*************** FILE STORICO  " & VAR_GLOB.Nome_file & " ***************" & vbCrLf, False)
        End If
    End Sub

    Private Sub ApriStoricoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriStoricoToolStripMenuItem1.Click
        Try
            ' Replaces the generated report in txtDocument with the full history file; if the read
            ' fails (missing file, no access), the message is shown and the text stays unchanged.
            Me.txtDocument.Text = My.Computer.FileSystem.ReadAllText(VAR_GLOB.Nome_file)
        Catch ex As Exception


            MsgBox("Impossibile aprire file storico")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Zero-based offset into txtDocument.Text of the first character not yet printed; it is kept
    ''' across PrintPage calls of one job and reset to 0 after the last page, so the next print or
    ''' preview starts from the beginning.
    ''' </summary>
    Private nNextpointer As Integer
    ' Stampa le pagine col documento in Text
    Private Sub pdoc_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim font As New Font("Microsoft Sans Serif", 12)
        Dim sformat As StringFormat
        Dim NumChars, NumLines, LenRaw As Integer

        ' Stabilisce la parte stampabile sulla base delle impostazioni di pagina
        Dim ps As System.Drawing.Printing.PageSettings = PrintDocument1.DefaultPageSettings
        Dim PrintableHeight, PrintableWidth, MarginLeft, MarginTop As Integer
        ' Paper size and margins are in hundredths of an inch. For example, 850x1100 paper with
        ' margins of 100 gives a printable area 650 wide and 900 high.
        PrintableHeight = ps.PaperSize.Height - ps.Margins.Top - ps.Margins.Bottom
        PrintableWidth = ps.PaperSize.Width - ps.Margins.Left - ps.Margins.Right
        MarginLeft = ps.Margins.Left
        MarginTop = ps.Margins.Top
        ps = Nothing

        ' Se la stampa è orizzontale (landscape), scambia le grandezze
        If PrintDocument1.DefaultPageSettings.Landscape Then
            Dim Temp As Integer
            Temp = PrintableHeight
            PrintableHeight = PrintableWidth
            PrintableWidth = Temp
        End If

        ' Stabilisce quante linee si possono stampare sulla pagina
        NumLines = CType(PrintableHeight / font.Height, Integer)
        Dim rectPrintingArea As New RectangleF(MarginLeft, MarginTop, PrintableWidth, PrintableHeight)
        sformat = New StringFormat(StringFormatFlags.LineLimit)
        ' With LineLimit, MeasureString counts in NumChars only the characters of the remaining
        ' text that fit on whole lines in the area. Mid is 1-based, hence nNextpointer + 1.
        e.Graphics.MeasureString(Mid(Me.txtDocument.Text, nNextpointer + 1), font, New SizeF(PrintableWidth, PrintableHeight), sformat, NumChars, LenRaw)

        ' Stampa la pagina
        e.Graphics.DrawString(Mid(Me.txtDocument.Text, nNextpointer + 1), font, Brushes.Black, rectPrintingArea, sformat)
        font.Dispose()
        sformat.Dispose()

        ' Controlla se c'è un'altra pagina
        nNextpointer += NumChars
        ' Example: with 5000 characters and 2100 fitting per page, the pointer reaches 2100, then
        ' 4200, so more pages follow; after the third page it reaches 5000, printing stops, and
        ' the pointer returns to 0.
        If nNextpointer < Me.txtDocument.Text.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            nNextpointer = 0
        End If
    End Sub
    Private Sub Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Msg As String
        Msg = ""
        Dim ind As Short
        Dim Title, Round, Data, ora As String
        Dim riga1, riga2, riga3, riga4 As String
        riga1 = ""
        riga2 = ""
        riga3 = ""
        riga4 = ""
        Dim riga5, riga6, riga7, riga8, riga9, riga10, riga11, riga12, riga13 As String
        riga5 = ""
        riga6 = ""
        riga7 = ""
        riga8 = ""
        riga9 = ""
        riga10 = ""
        riga11 = ""
        riga12 = ""
        riga13 = ""
        Me.CenterToScreen()
        ' Sets the report labels in Italian (0) or English (1); other values leave every label
        ' empty, so only the values appear.
        Select Case VAR_GLOB.Lingua
            Case 0
                riga1 = "Campo di gara n°" : riga2 = "  Resp.Sig.  " : riga3 = " Rosso: " : riga4 = "Arbitro Centrale Sig." : riga5 = "Arb.n°"
                riga6 = "Punti validi BLU:   " : riga7 = " Ammonizioni BLU:   " : riga8 = " Ded.punto: " : riga9 = "Punti validi ROSSO: " : riga10 = " Ammonizioni ROSSO: "
                riga11 = " Ded.punto: " : riga12 = " Vincitore : " : riga13 = " Tempo perso F2F3 "

            Case 1
                riga1 = "Court n°" : riga2 = "  Head of Court  " : riga3 = " Red: " : riga4 = "Referee:" : riga5 = "Judge.n°"
                riga6 = "Valid Points BLU:   " : riga7 = " Warnings BLU:   " : riga8 = " Ded.points: " : riga9 = "Valid Points ROSSO: " : riga10 = " Warnings ROSSO: "
                riga11 = " Ded.points: " : riga12 = " Winner : " : riga13 = " Lose time F2F3 "

            Case 2
            Case 3
            Case 4
        End Select
        'Intestazione
        Msg = "Match n°" & Str(VAR_GLOB.Nincontro) & vbCrLf
        ' DateString and TimeString give the system date and time at the moment the form loads.
        Msg = Msg & riga1 & VAR_GLOB.Campo & riga2 & VAR_GLOB.RespCG & "  " & DateString & "  " & TimeString & vbCrLf
        Msg = Msg & " Cat.: " & VAR_GLOB.Categoria & " Blu: " & VAR_GLOB.ABLU & riga3 & VAR_GLOB.AROSSO & vbCrLf
        Msg = Msg & riga4 & VAR_GLOB.Arbitri(0) & vbCrLf
        ' Arbitri(0) is printed above as the central referee, and entries 1 to 4 here are the
        ' judges; their score arrays are read at ind - 1, that is, indexes 0 to 3.
        For ind = 1 To 4
            Msg = Msg & riga5 & Str(ind) & " Sig." & VAR_GLOB.Arbitri(ind) & " Blu1P->" & Str(VAR_GLOB.AB(ind - 1)) & " Blu2P->" & Str(VAR_GLOB.AB2p(ind - 1)) & "  Red1P->" & Str(VAR_GLOB.AR(ind - 1)) & "  Red2P->" & Str(VAR_GLOB.AR2p(ind - 1)) & vbCrLf
        Next ind
        'Eventi della gara
        If VAR_GLOB.N_evento > 0 Then
            ' Writes one numbered line per recorded event, from ev(0) to ev(N_evento - 1); Str
            ' puts a leading space before non-negative numbers.
            For ind = 0 To VAR_GLOB.N_evento - 1
                Msg = Msg & Str(ind) & ")  R" & Str(VAR_GLOB.ev(ind).Round) & "   " & Str(VAR_GLOB.ev(ind).Min) & "." & Str(VAR_GLOB.ev(ind).Sec) & ":" & Str(VAR_GLOB.ev(ind).Dec) & "  " & VAR_GLOB.ev(ind).Tipo & vbCrLf
            Next ind

        End If
        Msg = Msg & " Note : " & VAR_GLOB.Note & vbCrLf
        Msg = Msg & riga13 & Str(VAR_GLOB.TempoPerso) & vbCrLf
        Msg = Msg & riga6 & Str(VAR_GLOB.Punti_blu) & riga7 & Str(VAR_GLOB.Amm_blu) & riga8 & Str(VAR_GLOB.Dedp_blu) & vbCrLf
        Msg = Msg & riga9 & Str(VAR_GLOB.Punti_rosso) & riga10 & Str(VAR_GLOB.Amm_rosso) & riga11 & Str(VAR_GLOB.Dedp_rosso) & vbCrLf
        Msg = Msg & riga12 & VAR_GLOB.Vincitore
        Me.txtDocument.Text = Msg
    End Sub

    Private Sub AnteprimaStampaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnteprimaStampaToolStripMenuItem.Click
        Try
            ' Preview renders through the same PrintPage handler, so it shows the same page breaks
            ' as a real print; any exception from the dialog is reported in the message box.
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MsgBox("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work." _
                , MsgBoxStyle.OkOnly, Me.Text)

        End Try

    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub SelezionaStampanteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaStampanteToolStripMenuItem.Click
        ' Same steps as Command2_Click for the menu entry: pick a printer, then print only if the
        ' user confirms with OK.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub ImpostaPaginaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpostaPaginaToolStripMenuItem.Click
        With PageSetupDialog1
            ' Set properties for the dialog
            .Document = PrintDocument1
            ' The dialog starts from the current default page settings; only on OK are they stored
            ' back, and pdoc_PrintPage then uses the new margins, paper size and orientation.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With

        ' Show the dialog, and update the defaultpage settings if the user 
        ' hits the OK button.
        If PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
        End If
    End Sub

End Class
