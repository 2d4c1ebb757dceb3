' Holds program-wide constants and shared state in a module, so every form and routine reads and
' writes the same fields without qualifying them. It defines screen-size constants,
' single-character message codes, two record structures, score and timing counters, fixed-size
' arrays, and TCP socket state. The network fields are filled from the local host's DNS entry when
' the module is first accessed. The client and stream arrays start empty.
Imports System.Net.Sockets
Imports System.Net

Module VAR_GLOB
    ''' <summary>
    ''' DEMO is 0 and PRO is 1. FITA and PSW also hold 1, so a comparison by value cannot tell PRO,
    ''' FITA and PSW apart.
    ''' </summary>
    Public Const DEMO As Short = 0
    Public Const PRO As Short = 1
    Public Const FITA As Short = 1
    Public Const PSW As Short = 1
    ''' <summary>
    ''' Each size is the pixel count times 15: 800 x 15 = 12000, 600 x 15 = 9000, 640 x 15 = 9600
    ''' and 480 x 15 = 7200. offset2video equals the 800-wide width.
    ''' </summary>
    Public Const offset2video As Short = 12000
    Public Const W800x600 As Short = 12000
    Public Const H800x600 As Short = 9000
    Public Const W640x480 As Short = 9600
    Public Const H640x480 As Short = 7200

    Public Const OriginalColor As Integer = 65535
    Public Const AlternateColor As Integer = 16777215

    Public Const TimeWarning As Short = 3000
    Public Const ChStopTime As String = "<"
    Public Const ChStartTime As String = ">"
    Public Const CarNotRic As String = "?"


    Public Const Porta As Integer = 8888
    ''' <summary>
    ''' Including COD_SERVER_DE, the 29 codes are all distinct single characters. Each of the four
    ''' groups has six letters plus one OK letter, so one received character names both its group
    ''' and its code. Case matters: A belongs to the first group and a to the fourth.
    ''' </summary>
    Public Const COD_A1B1 As String = "A"
    Public Const COD_A1B2 As String = "B"
    Public Const COD_A1B3 As String = "C"
    Public Const COD_A1R1 As String = "D"
    Public Const COD_A1R2 As String = "E"
    Public Const COD_A1R3 As String = "F"
    Public Const COD_A1_OK As String = "x"

    Public Const COD_A2B1 As String = "I"
    Public Const COD_A2B2 As String = "J"
    Public Const COD_A2B3 As String = "K"
    Public Const COD_A2R1 As String = "L"
    Public Const COD_A2R2 As String = "M"
    Public Const COD_A2R3 As String = "N"
    Public Const COD_A2_OK As String = "y"

    Public Const COD_A3B1 As String = "Q"
    Public Const COD_A3B2 As String = "R"
    Public Const COD_A3B3 As String = "S"
    Public Const COD_A3R1 As String = "T"
    Public Const COD_A3R2 As String = "U"
    Public Const COD_A3R3 As String = "V"
    Public Const COD_A3_OK As String = "w"

    Public Const COD_A4B1 As String = "a"
    Public Const COD_A4B2 As String = "b"
    Public Const COD_A4B3 As String = "c"
    Public Const COD_A4R1 As String = "d"
    Public Const COD_A4R2 As String = "e"
    Public Const COD_A4R3 As String = "f"
    Public Const COD_A4_OK As String = "z"


    Public Const COD_SERVER_DE As String = "P"

    'dichiara il tipo di UDT
    Public Structure evento
        ''' <summary>
        ''' evento is a value type, so assigning an element of ev to a variable copies its fields.
        ''' Tipo stays Nothing until it is set.
        ''' </summary>
        Public Round As Short
        Public Min As Short
        Public Sec As Short
        Public Dec As Short
        Public Tipo As String
    End Structure
    Public Structure incontro
        Public Cat As String
        Public Campogara As String
        Public AtletaBLU As String
        Public AtletaROSSO As String
        Public Vincitore As String
        Public Arb1 As String
        Public Arb2 As String
        Public Arb3 As String
        Public Arb4 As String
        Public ArbC As String
    End Structure

    Public Nome_file As String

    Public flag As Boolean
    Public flgtst As Boolean

    ''' <summary>
    ''' An upper bound of 300 gives 301 slots, indices 0 to 300, all zeroed at start.
    ''' </summary>
    Public ev(300) As evento
    Public secondi_vis As Short
    Public secondi_pausa As Short
    Public decimi As Short
    Public secondi As Short
    Public minuti As Short

    Public Punti_rosso As Short
    Public Punti_blu As Short
    Public Amm_rosso As Short
    Public Amm_blu As Short
    Public Dedp_rosso As Short
    Public Dedp_blu As Short

    Public Sel As Short
    Public round As Short
    Public Durata As Short
    Public N_evento As Short
    Public Delta As Short
    Public NumArb As Short


    ''' <summary>
    ''' Each array declared with bound 4 has five Short slots, indices 0 to 4, all starting at zero.
    ''' </summary>
    Public AR(4) As Short
    Public AB(4) As Short
    Public PtR(4) As Short
    Public PtB(4) As Short
    Public AR2p(4) As Short
    Public AR3p(4) As Short
    Public AB2p(4) As Short
    Public AB3p(4) As Short
    Public PtR2p(4) As Short
    Public PtB2p(4) As Short
    Public Blu1(4) As Short
    Public Blu2(4) As Short
    Public Blu3(4) As Short
    Public Red1(4) As Short
    Public Red2(4) As Short
    Public Red3(4) As Short

    Public PRoundR(4) As Short
    Public PRoundB(4) As Short

    Public Timedown As Boolean = True
    Public GoldenPoint As Boolean = False

    Public Durata_round As Short
    Public Durata_riposo As Short
    Public Durata_pulsanti As Short
    Public ValPt As Short
    Public OldBlu As Short
    Public OldRed As Short

    Public PTRCBlu As Short
    Public PTRCRed As Short
    Public TotaleBlu As Short
    Public TotaleRosso As Short

    Public ABLU As String
    Public AROSSO As String

    Public Vincitore As String
    Public RespCG As String
    Public Campo As String
    Public Categoria As String
    Public Note As String

    ''' <summary>
    ''' An upper bound of 7 gives eight strings, indices 0 to 7, each Nothing until assigned.
    ''' </summary>
    Public Arbitri(7) As String
    Public Flag_uscita As Short
    Public Nincontro As Short
    Public BTComm(4) As Short

    Public sec_now As Short
    Public sec_old As Short

    Public ModoTest As Boolean = False

    Public Doppio_blu As Boolean
    Public Doppio_rosso As Boolean
    Public Triplo_blu As Boolean
    Public Triplo_rosso As Boolean
    Public DualHead As Boolean
    Public MaxPenality As Short
    Public MaxPenalityGP As Short
    Public Conteggio As Boolean

    'UDG parameters
    Public showUdG As Boolean
    Public Lingua As Short
    Public PenPos As Boolean
    Public SempreGP As Boolean
    Public TempoPerso As Short
    Public MaxDelta As Short
    Public MaxPt As Short
    Public XUpLeft As Integer
    Public YUpLeft As Integer
    Public EnPuntoCont As Boolean = False
    Public EnPt_Acc As Boolean = False
    Public VotoTutti As Boolean = False

    Public ContatoreDemo As Short
    Public TimeBTAlive As Short
    Public DatiLetti As String
    Public TempoValido As Boolean
    Public timeout As Boolean
    Public NomeAtleta As String
    Public VisPtArb As Boolean
    Public EnDualDisplay As Boolean
    Public catsel As String
    Public Contatore As Integer
    Public PuntMan As Integer
    Public PuntManStr As String
    Public Ltot As Integer
    Public EnDBUdG As Boolean

    ''' <summary>
    ''' These are initialised in declaration order when the module is first touched. The host name
    ''' is resolved, the first entry of its address list is turned into text, and that text is
    ''' parsed back into localAddr. That first entry can be an IPv4 or an IPv6 address, depending on
    ''' the order the host's DNS returns.
    ''' </summary>
    Public NomePC As String = Dns.GetHostName()
    Public IpMacchina As IPHostEntry = Dns.GetHostEntry(Dns.GetHostName())
    Public IndirizzoIP As String = IpMacchina.AddressList(0).ToString()
    Public localAddr As System.Net.IPAddress = System.Net.IPAddress.Parse(IndirizzoIP)
    Public Enable_socket_dati_esterni As Boolean = False

    ''' <summary>
    ''' An upper bound of -1 declares arrays with zero elements. They must be resized before any
    ''' index can be used, and their Length starts at 0.
    ''' </summary>
    Public cliente(-1) As TcpClient
    Public flusso(-1) As NetworkStream
    Public PrefBlu As Integer
    Public PrefRed As Integer
    Public CarRx As Integer
    Public Npar As Integer
    Public IndiceVotoAndroid As Integer
    ''' <summary>
    ''' Nine slots, indices 0 to 8.
    ''' </summary>
    Public VotiAndroid(8) As String
    Public ServerIndex As Integer = 999
    Public Riconnette As Boolean
    ''' <summary>
    ''' Six slots, indices 0 to 5, all False until set.
    ''' </summary>
    Public UdgOK(5) As Boolean

    ''' <summary>
    ''' This stays Nothing until a listener is created and assigned, so it cannot be started or
    ''' stopped before that.
    ''' </summary>
    Public servitore As TcpListener
End Module
