Imports System.Net.Sockets

Module Variabili_Costanti

    'CARTELLE LINGUE
    Public Const DIRECTORY_LAN As String = "\Languages"
    ''' <summary>
    ''' Each path starts with a backslash, so it must be appended to a folder without a trailing
    ''' separator; used alone it points at the root of the current drive.
    ''' </summary>
    Public Const DIRECTORY_ITA As String = "\Languages\Italiano.txt"
    Public Const DIRECTORY_ING As String = "\Languages\Inglese.txt"
    Public Const DIRECTORY_POL As String = "\Languages\Polacco.txt"
    Public Const DIRECTORY_TED As String = "\Languages\Tedesco.txt"

    Public Enum IDLINGUA
        ITALIANO
        INGLESE
        POLACCO
        TEDESCO
    End Enum

    'TEMI
    Public Enum TEMI
        BLUE
        SILVER
        BLACK
        SPARKLEORANGE
        SPARKLEPURPLE
        SPARKLEBLUE
        SYSTEM
        PROFESSIONAL
    End Enum

    'SOCKETS 
    Public ClientSocket As TcpClient 'DICHIARAZIONE DI UN OGGETTO DI TIPO TcpClient
    Public ServerStream As NetworkStream 'DICHIARAZIONE DI UNO STREAM DI DATI TCP
    Public ServerAddress As String 'INDIRIZZO DEL SERVER
    Public PortNumber As Integer 'NUMERO DELLA PORTA
    Public FlgAvvioPolling As Boolean

    'PROTOCOLLI
    Public Enum PROT
        KERNEL
        MODBUS
        IEC101
    End Enum

    Public FlgStartDebug As Boolean
    Public FlgWrite As Integer
    Public FlgRestart As Boolean 'RESTART GENERICO
    Public NumSlaveSel As Integer 'NUMERO SLAVE 
    Public Messaggio As String
    Public Titolo As String
    Public Fase_Messaggio As String 'VIENE UTILIZZATO PER CAPIRE IL TIPO DI MESSAGGIO IN ARRIVO DALL'IED
    Public Fase_Titolo As String 'VIENE UTILIZZATO PER CAPIRE IL TIPO DI MESSAGGIO IN ARRIVO DALL'IED
    Public Stile As String

    'STRINGA CONTENENTE TUTTI I TIPI DI SLAVE
    Public ValueDATA As String()

    'BYTE STRINGA ESADECIMALE CONTENUTI DI ValueDATA
    Public ElencoByte As Byte()
    Public COM_Slave As Byte() 'ARRAY DI DATI PER SCRITTURA SERIALE
    Public Inputs_Multidrop As String()

    'SCHEDA INPUT/OUTPUT
    Public Address_TLG_0404 As String
    ''' <summary>
    ''' VB array bounds are upper limits, so (1) gives two elements, indices 0 and 1.
    ''' </summary>
    Public Inp_TLG_0404(1) As String
    Public Out_TLG_0404(1) As String
    Public Loc_Inp_TLG_0404(1) As String
    Public Loc_Out_TLG_0404(1) As String

    Public Tentativo As Integer
    Public WorkDirectory As String 'PATH COMPLETO 

    Public MaxValInput As Double
    Public FlgMultidrop As Boolean
    Public NewVal As String 'NUOVO VALORE PER MODIFICA E SCRITTURA SU FILE

    'PROPERTIES
    Public CheckedButtonName As String
    Public DatiCOM As String
    Public LabelStato As String 'VIENE UTILIZZATO PER VISUALIZZARE LO STATO IN MODALITà ONLINE SULLA TOOLBOX STRIP STATUS
    Public FlgOnLoad As Boolean 'VIENE UTILIZZATO COME FLAG IN FASE DI AVVIO CONTINUA
    Public FlgRestartCont As Boolean 'VIENE UTILIZZATO PER VERIFICARE SE SI PUO' AVVIARE LA LETTURA IN MODALITà CONTINUA
    Public FlgOK As Boolean
    Public FlgRemote As Boolean
    Public FlgClose As Boolean
    Public FlgAnnulla As Boolean 'FORZA IL RIPRISTINO DEL VALORE PRECEDENTE
    Public FlgResetCOM As Boolean

    'FILE 
    Public FileWriter As System.IO.StreamWriter

    'OGGETTO PER COM SERIALE
    Public ComRS232_1 As System.IO.Ports.SerialPort
    Public ComRS232_2 As System.IO.Ports.SerialPort
    Public ThreadTx As System.Threading.Thread

    'DICTIONARY PER LA GESTIONE DELLE LINGUE
    Public ResourcesLang As Dictionary(Of Integer, String)

    'LISTA PER LA VISUALIZZAZIONE DELLE LINGUE DISPONIBILI IN REGIONE
    Public Lingue As List(Of String)

    'VARIABILE PER LINGUA SLECTION IN REGIONE
    Public SelLang As Integer

    'DICHIARAZIONE DI DUE ARRAY PER BAUDRATE E PARITA'
    Public ArrayBaudRateOnLine() As String = New String() {"9600", "19200", "38400", "115200"}
    ''' <summary>
    ''' These strings match System.IO.Ports.Parity names, but not its numbers: index 1 here is
    ''' "Even" while Parity.Even is 2, so convert by name rather than by index.
    ''' </summary>
    Public ArrayParitaOnLine() As String = New String() {"None", "Even", "Odd"}

    'ARRAY PER DEFINIZIONE TIPO SLAVE
    Public Enum TYPE
        ST0
        ST0N
        ST1
        ST1N
        ST2
        ST2N
    End Enum

    ''' <summary>
    ''' Kept in the same order as the TYPE enum, so ArrayTypeSlave(TYPE.ST1N) gives "ST1N"; add or
    ''' move entries in both places together.
    ''' </summary>
    Public ArrayTypeSlave() As String = New String() {"ST0", "ST0N", "ST1", "ST1N", "ST2", "ST2N"}
    Public ArrayNumChans() As Integer = New Integer() {4, 8, 10, 12, 16, 20, 24, 32}

    'VARIABILI PER LETTURA DATI SLAVE ON/OFF
    Public FirstData_KER As Integer
    Public FirstData_MOD As Integer
    Public DataAddress As Integer
    Public NumData As Integer

    Public IdWrite As Integer
    Public WriteVal As Long

    'ARRAY PER MEMORIZZAZIONE NUMERO CANALI
    Public Num_Canali(0 To 15) As Integer

    Public RealNumChans As Integer

    'VARIABILI PER L'AUTOCAL
    Public CalOffset, CalGain, CalDa_CH, CalA_CH, CalDa_SMU, CalA_SMU As Integer
    Public AutoCalNumSlaveSel As Integer

    'ARRAY PER GESTIONE LOG
    Public LogSeriale() As String
    Public IdLineLog As Integer
    Public FlgAlternaColore As Boolean
    Public FlgPause As Boolean

    Public LastPtLog As Integer

    'PROTOCOLLO IEC101
    Public Fase_IEC As Integer
    Public CntSec As Integer = 0
    Public TimeReceivedIEC As String
    Public ValueDATA_IEC As String()


#Region "COSTANTI"

    Public Const NUM_VALORI As Byte = 35
    Public Const ICONE_GRANDI As Byte = 0

    'MAX NUMERO COM
    Public Const MAX_NUM_COM As Byte = 5

    'INDIRIZZI WRITE DELLE SCHEDE SET
    Public Const PARITY As Integer = 40036
    Public Const CURRENT_THRESHOLD As Integer = 40047
    Public Const VOLTAGE_THRESHOLD As Integer = 40048
    Public Const WRITE_ENA As Integer = 40100

    'Codici di controllo
    Public Const STX As Byte = &H2
    Public Const ETX As Byte = &H3
    Public Const EOT As Byte = &H4
    Public Const ACK As Byte = &H6
    Public Const NACK As Byte = &HF
    Public Const HEXA As Byte = &H10

    'TIMEOUT LETTURA/SCRITTURA PORTA SERIALE
    Public Const READ_TIMEOUT_SER As Integer = 1500
    Public Const WRITE_TIMEOUT_SER As Integer = 1500

    'PROTOCOLLI IEC101
    Public Const IEC_START As Byte = &H10
    Public Const IEC_HEAD As Byte = &H68
    Public Const IEC_STOP As Byte = &H16

#End Region

End Module
