''' <summary>
''' Copies each App.config setting into shared globals, then opens the operator console; the
''' settings must load first because the console's Load handler and timers read them as soon as the
''' form is created.
''' </summary>
Module Avvio
    ''' <summary>
    ''' The start: the settings of App.config go into VAR_GLOB, then the operator's console runs.
    ''' </summary>
    Public Sub Main()
        LeggiImpostazioni()
        Application.Run(New Match)
    End Sub

    Public Sub LeggiImpostazioni()
        ' Each value arrives as text and is converted to the type of the global it is assigned to,
        ' so a value that cannot convert stops startup at its line.
        Dim cfg As System.Collections.Specialized.NameValueCollection = System.Configuration.ConfigurationManager.AppSettings
        Lingua = cfg("Lingua")
        NumArb = cfg("NumArb")
        Durata_round = cfg("Durata_round")
        Durata_riposo = cfg("Durata_riposo")
        Durata_pulsanti = cfg("Durata_pulsanti")
        ValPt = cfg("ValPt")
        MaxPt = cfg("MaxPt")
        MaxDelta = cfg("MaxDelta")
        MaxPenality = cfg("MaxPenality")
        SempreGP = cfg("SempreGP")
        PenPos = cfg("PenPos")
        showUdG = cfg("showUdG")
        DualHead = cfg("DualHead")
        EnPuntoCont = cfg("EnPuntoCont")
        Enable_socket_dati_esterni = cfg("Enable_socket_dati_esterni")
        Timedown = cfg("Timedown")
        Nome_file = cfg("Nome_file")
        Campo = cfg("Campo")
        RespCG = cfg("RespCG")
        Nincontro = cfg("Nincontro")
    End Sub
End Module
