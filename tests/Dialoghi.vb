Imports System.Reflection

''' <summary>
''' Answers the program's MsgBox and InputBox under Mono. A WinForms Timer, ticking inside the
''' dialog's own loop, notes each dialog's message and sets its DialogResult: Yes, unless Risposte
''' holds another answer for that message. An InputBox gets the text that Risposte holds for its
''' prompt. Any other modal window (the Report) is noted by its title and closed.
''' </summary>
Friend Module Dialoghi
    Public ReadOnly Risposte As New Dictionary(Of String, Object)
    Public ReadOnly Messaggi As New List(Of String)
    Private WithEvents Orologio As New Timer With {.Interval = 20, .Enabled = True}

    Private Sub Orologio_Tick(sender As Object, e As EventArgs) Handles Orologio.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim testo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim casella = f.Controls.OfType(Of TextBox).FirstOrDefault()
            If testo IsNot Nothing Then
                Messaggi.Add(testo.GetValue(f))
                f.DialogResult = If(Risposte.ContainsKey(Messaggi.Last), Risposte(Messaggi.Last), DialogResult.Yes)
            ElseIf f.GetType() Is GetType(Form) AndAlso casella IsNot Nothing Then
                Messaggi.Add(f.Controls.OfType(Of Label).First().Text)
                casella.Text = Risposte(Messaggi.Last)
                f.DialogResult = DialogResult.OK
            Else
                Messaggi.Add(f.Text)
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lets the program's timers and windows run until the condition holds, or the time is up.
    ''' </summary>
    Public Function Attendi(condizione As Func(Of Boolean), Optional ms As Integer = 3000) As Boolean
        Dim fine = Now.AddMilliseconds(ms)
        Do Until condizione() OrElse Now > fine
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return condizione()
    End Function

    ''' <summary>
    ''' A key pressed on the form, as KeyPreview hands it to the form's KeyDown.
    ''' </summary>
    Public Sub Tasto(f As Form, tasto As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(tasto)})
    End Sub
End Module

''' <summary>
''' A Match as Sub Main creates it: the settings of App.config read into VAR_GLOB (then changed by
''' prepara, where a test needs it), then a new Match shown, so that Match_Load runs and starts the
''' TCP server. Dispose stops the server again.
''' </summary>
Public MustInherit Class ConMatch
    Implements IDisposable
    Friend ReadOnly m As Match

    Public Sub New(Optional prepara As Action = Nothing)
        LeggiImpostazioni()
        If prepara IsNot Nothing Then prepara()
        cliente = New Net.Sockets.TcpClient() {}
        flusso = New Net.Sockets.NetworkStream() {}
        ServerIndex = 999
        GoldenPoint = False
        Risposte.Clear()
        Messaggi.Clear()
        m = New Match
        m.Show()
    End Sub

    Friend ReadOnly Property MScr As MScr
        Get
            Return My.MyProject.Forms.MScr
        End Get
    End Property

    ''' <summary>
    ''' Start Round, enabled as it is once NumArb judges are in.
    ''' </summary>
    Protected Sub AvviaRound()
        m.Command6.Enabled = True
        m.Command6.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        servitore.Stop()
        For Each c In cliente
            c.Close()
        Next
        m.Dispose()
    End Sub
End Class
