Module Variabili

    '*********************************************************
    '*********************************************************
    'VARIABILI CONFIGURAZIONE PORTA COMUNICAZIONE
    Public Porta_Seriale As String
    Public Baud_Rate As Integer
    Public NByte As Integer
    Public Parity As IO.Ports.Parity
    Public StopBit As IO.Ports.StopBits
    Public Hand_Shake As IO.Ports.Handshake
    Public timeout_com As Integer
    ''' <summary>
    ''' These counters are Byte, so they hold 0 to 255, and an increment past 255 raises an
    ''' OverflowException.
    ''' </summary>
    Public errCount As Byte
    Public errCountTRF As Byte

    'VARIABILI DEL CONNETTI/DISCONNETTI
    Public Connessione_Baud As Integer


    'NUMERO IDENTIFICAZIONE PROGRAMMA
    Public Num_Programma As Integer
    'NUMERO RELEASE DEL PROGRAMMA
    Public Num_Release As Integer
    'ABILITAZIONE DELLA VERIFICA PER PROGRAMMAZIONE ( VEBEROSA)
    Public Verifica As Boolean

    '----------------------------------------------------------
    ' Flags for Information/Programming from form1.vb
    '----------------------------------------------------------
    Public MilliV
    ''' <summary>
    ''' Members declared without As, here and in the _Read group below, are Object and can hold a
    ''' value of any type.
    ''' </summary>
    Public Stato_Peso
    Public Delay_load
    Public NumCanali
    Public Output_Rate
    Public FiltroDigit
    Public val_div
    Public DisplayDiv As Double
    Public Indirizzo
    Public BaudCom2
    Public Protoc
    Public FormatoCom2
    Public Input_Dim As Byte 'output dim letta da TRF digitale a cui è connessa
    Public Output_Dim As Byte
    Public Compatib

    ''' <summary>
    ''' These fields are also Object, except DisplayDiv_Read, which is Double.
    ''' </summary>
    Public numCanali_Read
    Public OutputRate_Read
    Public FiltroDigit_Read
    Public val_div_Read
    Public DisplayDiv_Read As Double
    Public Indirizzo_Read
    Public BaudCom2_Read
    Public Protoc_Read
    Public Compatib_Read
    Public FormatCom2_Read
    Public FileSave As String
    Public Write_Dati As Boolean
    Public Indice_file As Integer
    Public FileOpen As String
    '----------------------------------------------------------

    'Indice della lingua selezionata
    '0 - Inglese
    '1 - polacco
    Public Lingua As Integer


    'Variabili per costruire il messaggio da inviare in P35001
    Public Stringa_P35001 As String
    'Variabili per costruire il messaggio da inviare in P35004
    Public Stringa_P35004 As String

    'colore del logo aziendale sull'interfaccia
    Public color_cliente As Integer

    'Variabili per la ricerca dello strumento
    Public nome_strumento As String
    Public nome_programma As String

    Public flag_operazione As Byte
    Public flag_leggi_dati As Byte
    Public temp_tmp As String
    Public SelectChannel As Byte
    Public Flag_JBOXN_04 As Boolean 'allo scattare del timeout la comunicazione è col JBOXN-04
    Public Filter_Type As Byte
    Public DataFile As System.IO.StreamWriter 'file non prezente su jbox-n
    Public Numero_Righe As Integer 'come sopra

    'Costanti per codificare operazioni su jbox-n
    Public Const LEGGI_PESO As Integer = 0
    Public Const TARA_ZERO As Integer = 1
    Public Const TARA_SPAN As Integer = 2
    Public Const SAVE_ZERO As Integer = 3
    Public Const SAVE_SPAN As Integer = 4
    Public Const SET_VALDIV As Integer = 5
    Public Const SET_PARAMETRI As Integer = 6
    Public Const TARA_SHEET As Integer = 7
    Public Const DISCONNECT_OPERATION As Integer = 8
    Public Const EXIT_WITHOUT_SAVE As Integer = 9
    Public Const EXIT_AND_SAVE As Integer = 10
    Public Const SET_CANALI As Integer = 11
    Public Const SET_RATE As Integer = 12
    Public Const SET_FILTER As Integer = 13
    Public Const SAVE_AND_END As Integer = 14 'costante che indica di uscire dopo il salvataggio
    'NOTA - SAVE_AND_END non è utilizzata su eventuali distributori --------------
    Public Const ENTER_BOOT As Integer = 15  'per inviare un messaggio che lo fa entrare in bootloader
    Public Const SET_PROTOCOLLO As Integer = 16 'Impostazione del protocollo fieldbus
    Public Const SET_BAUD As Integer = 18
    Public Const SET_ADDRESS As Integer = 19 'impostazione indirizzo per Fudbus DNET MBUS
    Public Const LOAD_CONFIGURATION As Integer = 20  'carica conf. salvata su jbox-n
    Public Const SAVE_TO_FILE As Integer = 21 'almazenersa una configurazione su file
    Public Const SAVE_ZERO_SPAN As Integer = 22 'Salva Zero e Span sulla JBOXn (dopo che è stato eseguito Zero e Span.
    Public Const SET_IP_MASK As Integer = 23 'Imposta indirizzo IP e subnet Mask per EtherNet
    Public Const READ_IP_MASK As Integer = 24 'Legge indirizzo IP e Subnet Mask su connessione EtherNet - SOLO SE E' CONNESSO UN DISPOSITIVO ETHERNET
    Public Const AZZERA_CONTATORE As Integer = 25 'Costante che indica la procedura di azzeramento conyatore
    Public Const READ_DIMENSIONI As Integer = 27
    Public Const SET_DIMENSIONI As Integer = 28
    Public Const SET_COMPATIB As Integer = 29
    Public Const SET_FORMATO As Integer = 30
    Public Const TARA_DEFAULT As Integer = 31

    ''' <summary>
    ''' 99 is kept well above the operation codes so it cannot collide with them.
    ''' </summary>
    Public Const NO_OPERATION As Integer = 99 'Nessuna operazione

    'Costanti per il protocollo fieldbus
    Public Const PROFIBUS As Integer = 0 ' ok
    Public Const DEVICENET As Integer = 1 ' ok
    Public Const MODBUS As Integer = 2 ' ok
    Public Const CANOPEN As Integer = 3 ' ok
    Public Const PROFINET As Integer = 4
    Public Const ETHERNET_IP As Integer = 5
    Public Const ETHERCAT As Integer = 6

    'Costanti per il formato trasmissione Fieldbus
    Public Const PESO_LORDO As Integer = 0
    Public Const PUNTI As Integer = 1
    Public Const MILLIVOLT As Integer = 2

    'Costanti per selezione velocita di Baud
    Public Const BAUD_9600 As Integer = 9600
    Public Const BAUD_38400 As Integer = 38400
    Public Const BAUD_115200 As Integer = 115200

    'Costanti per selezione lingua
    Public Const INGLESE As Integer = 0
    Public Const POLACCO As Integer = 1

    'Testi strutture associazione canali
    Public Peso_Rx(8) As Object

    ' Nome testo: TestoProgress
    'Significato: stringa di testo utilizzata nel box di visualizzazione progress
    Public Testo_Progress As String
    ' Nome testo: Testo_Ricerca
    'Significato: stringa di testo utilizzata nel box di visualizzazione progress
    Public Testo_Ricerca As String
    ' Nome testo: Testo_No_Trovata
    'Significato: stringa di testo utilizzata nel box di visualizzazione progress
    Public Testo_No_Trovata As String
    ' Nome testo: Testo_Err_Serial
    'Significato: stringa di testo utilizzata nel box di visualizzazione progress
    Public Testo_Err_Serial As String
    ' Nome testo: Testo_Ripeti
    'Significato: stringa di testo utilizzata nel box di visualizzazione progress
    Public Testo_Ripeti As String
    ' Nome testo: Testo_NO_File
    'Significato: stringa di testo utilizzata nel box di visualizzazione progress
    Public Testo_NO_File As String
    ' Nome testo: Testo_cancella
    'Significato: stringa di testo utilizzata nel box di visualizzazione progress
    Public Testo_cancella As String
    ' Nome testo: Testo_Program
    'Significato: stringa di testo utilizzata nel box di visualizzazione progress
    Public Testo_Program As String
    ' Nome testo: Testo_Verifica
    'Significato: stringa di testo utilizzata nel box di visualizzazione progress
    Public Testo_Verifica As String
    ' Nome testo: Testo_Completo
    'Significato: stringa di testo utilizzata nel box di visualizzazione progress
    Public Testo_Completo As String
    ' Nome testo: Testo_Indirizzo
    'Significato: stringa di testo utilizzata nel box di visualizzazione progress
    Public Testo_Indirizzo As String
    ' Nome testo: Testo_ErrPort
    'Significato: Printf dell'errore di chiusura della porta
    Public Testo_ErrPort As String
    ' Nome testo: Testo_ErrCom
    'Significato: Printf dell'errore sulla porta comunicazione
    Public Testo_ErrCom As String
    ' Nome testo: Testo_ErrChiudi
    'Significato: Printf dell'errore di chiusura della comunicazione
    Public Testo_ErrChiudi As String

    ' Nome testo: Testo_ErrProgr
    'Significato: Printf dell'errore sulla programmazione
    Public Testo_ErrProgr As String
    ' Nome testo: Testo_ErrVerify
    'Significato: Printf dell'errore sulla verifica
    Public Testo_ErrVerify As String

    ' Nome testo: Testo_ErrACK
    'Significato: Printf dell'errore durante l'attesa dell'ACK
    Public Testo_ErrACK As String

    ' Nome testo: TestoVersion
    'Significato: Stringa di testo utilizzata nel box di visualizzazione versione
    Public TestoVersion As String
    ' Nome testo: TestoMsgErr
    'Significato: Stringa di testo utilizzata per il messaggio di errore dalla seriale
    Public TestoMsgErr As String
    ' Nome testo: TestoSave
    'Significato: Messaggio box save in fase di verifica del  dato salvato
    Public TestoSave As String

    ' Nome testo: TestoDisconetti
    'Significato: Pulsante DIsconnetti
    Public TestoDisconetti As String
    ' Nome testo: TestoStop
    'Significato: Pulsante Stop
    Public TestoStop As String
    ' Nome testo: TestoConnetti
    'Significato: Pulsante Connetti
    Public TestoConnetti As String
    ' Nome testo: TestoMemEseguite
    'Significato: Stringa di messaggio postazione memorizzazione eseguita
    Public TestoMemEseguite As String
    ' Nome testo: TestoEnablePanel
    'Significato: Stringa che comanda l'abilitazione del pannello
    Public TestoEnablePanel As String
    ' Nome testo: TestoDisablePanel
    'Significato: Stringa che comanda la disabilitazione del pannello
    Public TestoDisablePanel As String
    ' Nome testo: Testo_ErrFile
    'Significato: Stringa di errore del file
    Public Testo_ErrFile As String
    ' Nome testo: SaveCh_OK
    'Significato: Salva canali associati
    Public SaveCh_OK As String
    ' Nome testo: Not_SaveCh
    'Significato: Non salvati gli abbinamenti dei canali
    Public Not_SaveCh As String
    ' Nome testo: SetChannel
    'Significato: Set dei canali
    Public SetChannel As String
    ' Nome testo: SetOutput
    'Significato: Set del Data Rate
    Public SetOutput As String
    ' Nome testo: Not_Output
    'Significato: Non effettuato il Set del Data rate
    Public Not_Output As String
    ' Nome testo: SaveOutput
    'Significato: Salvato il Data Rate in P35001
    Public SaveOutput As String
    ' Nome testo: SaveFilter
    'Significato: Salvato il Filtro Digitale
    Public SaveFilter As String
    ' Nome testo: SetFilter
    'Significato: set Filtro Digitale
    Public SetFilter As String
    ' Nome testo: Not_SaveFilter
    'Significato: Non salvato il Filtro Digitale
    Public Not_SaveFilter As String
    ' Nome testo: SaveDiv
    'Significato: Salvato Val.DIV
    Public SaveDiv As String
    ' Nome testo: SetDiv
    'Significato: Settato Val.DIV
    Public SetDiv As String
    ' Nome testo: Not_SetDiv
    'Significato: Val. DIV non settato
    Public Not_SetDiv As String

    ' Nome testo: ErrorRepeat
    'Significato: In caso di iterazioni massime non riuscite ripete
    Public ErrorRepeat As String
    ' Nome testo: SalvaZero
    'Significato: Salva Zero
    Public SalvaZero As String
    ' Nome testo: ZeroSalvato
    'Significato: Zero salvato correttamente
    Public ZeroSalvato As String

    ' Nome testo: SalvaSpan
    'Significato: Salva SPAN
    Public SalvaSpan As String
    ' Nome testo: SpanSalvato
    'Significato: SPAN salvato
    Public SpanSalvato As String
    ' Nome testo: SalvaBaud
    'Significato: AL riavvio QUESTA modalità di comunicazione è abilitata
    Public SalvaBaud As String
    ' Nome testo: ImpostaBaud
    'Significato: Velocità di Baud
    Public ImpostaBaud As String
    ' Nome testo: ImpostaFormato
    'Significato: AL riavvio è operativo questo formato
    Public ImpostaFormato As String
    ' Nome testo: SaveAddr
    'Significato: Indirizzo settato e salvato
    Public SaveAddr As String
    Public SetAddr As String
    ' Nome testo: Testo_Load
    'Significato: Parametri caricati correttamente
    Public Testo_Load As String
    ' Nome testo: ErrLine_1
    'Significato: File non compatibile
    Public ErrLine_1 As String
    ' Nome testo: ErrLine_2
    'Significato: File non conforme alla versione del programma
    Public ErrLine_2 As String
    ' Nome testo: File_Saved
    'Significato: File salvato corretamente
    Public File_Saved As String
    ' Nome testo: Save_toFile
    'Significato: Salva impostazione su File
    Public Save_toFile As String
    ' Nome testo: LeggiDati
    'Significato: Legge impostazioni del J-BOX
    Public LeggiDati As String
    ' Nome testo: TestoTimeout
    'Significato: Ritorno al Browse dopo il timeout
    Public TestoTimeout As String
    ' Nome testo: SetProtoc
    'Significato: Protocollo settato e salvato in P35003 - faZYLDATA PROTOCOL
    Public SetProtoc As String

    ' Nome testo: SetDim
    'Significato: Reimposta dati PROFIBUS/ETHERCAT
    Public SetDim As String
    ' Nome testo: MsgZero
    'Significato: Zero settato in NV-RAM
    Public MsgZero As String
    ' Nome testo: MsgSpan
    'Significato: SPAN settato in NV-RAM
    Public MsgSpan As String
    ' Nome testo: SheetCalibr
    'Significato: Efffettuata la calibrazione
    Public SheetCalibr As String
    ' Nome testo: SetProtoc_OK
    'Significato: FieldBus Settato
    Public SetProtoc_OK As String
    ' Nome testo: Versione_text
    'Significato: Versione del programma
    Public Versione_text As String
    ' Nome testo: SetCompatibility
    'Significato: Impostazione di compatibilità di TRF con il J-BOX operante
    Public SetCompatibility As String
    ' Nome testo: SetCompatib_OK
    'Significato: Effettuatala la programmazione
    Public SetCompatib_OK As String
    ' Nome testo: SalvaTCP
    'Significato: Salva i parametri TCP
    Public SalvaTCP As String
    ' Nome testo: ReadTCP
    'Significato: Legge i dati TCP
    Public ReadTCP As String
    ' Nome testo: LeggiTCP
    'Significato: I dati TCP letti sono
    Public LeggiTCP As String
    ' Nome testo: ImpostaTCP
    'Significato: i nuovi dati TCP sono
    Public ImpostaTCP As String
    ' Nome testo: ErrorSalvaTCP
    'Significato: Errore nel salvataggio dei parametri TCP
    Public ErrorSalvaTCP As String
    ' Nome testo: ErrorReadTCP
    'Significato: Errore nella lettura dei parametri TCP
    Public ErrorReadTCP As String
    ' Nome testo: ReadDim
    'Significato: Verifica Campi
    Public ReadDim As String
    ' Nome testo: LeggiDim
    'Significato: Param letti sono
    Public LeggiDim As String
    ' Nome testo: ErrorReadDim
    'Significato: Errore di lettura
    Public ErrorReadDim As String
    ' Nome testo: AzzeraCont
    'Significato: Azzeramento contatore
    Public AzzeraCont As String
    ' Nome testo: Azzerato
    'Significato: Contatore Azzerato
    Public Azzerato As String
    ' Nome testo: ErrorAzzerato
    'Significato: Errore durante l'azzeramento
    Public ErrorAzzerato As String
    ' Nome testo: AzzeraMemoria
    'Significato: Reset sequenze memoria interna sul PWIN
    Public AzzeraMemoria As String
    ' Nome testo: ResetNBOX_ok
    'Significato: Dati JBOXN-02/04 azzerati
    Public ResetNBOX_ok As String
    ' Nome testo: ResetEL5_ok
    'Significato: Dati JBOXN-0100 azzerati
    Public ResetEL5_ok As String
    ' Nome testo: ErrorReset
    'Significato: Errore durante il reset
    Public ErrorReset As String
    ' Nome testo: ErrPassReset
    'Significato: Password errata
    Public ErrPassReset As String

    'Struttura dell'indirizzo IP
    Public AddrIP1 As Integer
    ''' <summary>
    ''' The four parts are kept as separate Integers, AddrIP1 first, in the same order as Musk1 to
    ''' Musk4.
    ''' </summary>
    Public AddrIP2 As Integer
    Public AddrIP3 As Integer
    Public AddrIP4 As Integer

    'Variabili della musk server
    Public Musk1 As Integer
    Public Musk2 As Integer
    Public Musk3 As Integer
    Public Musk4 As Integer


    'Struttura dati dei colori
    Public Structure Color_t
        Public C1 As Integer
        Public C2 As Integer
        Public C3 As Integer
    End Structure

    ''' <summary>
    ''' Declaring with (3) gives four Color_t entries, indices 0 to 3, and each entry holds three
    ''' Integer components.
    ''' </summary>
    Public Colori(3) As Color_t

    '-----------------------------------------------------
    ' Calcolo checksum
    '-----------------------------------------------------
    Function Check_sum(ByVal dati As String)

        Dim cont As Byte
        Dim val_out As Long
        Dim lun As Byte


        ' lun and cont are Byte, so dati must be at most 255 characters long. A longer string
        ' cannot be stored in lun.
        lun = Len(dati)
        For cont = 1 To lun
            ' Asc returns codes in the current ANSI code page, so characters above 127 can give
            ' different checksums on machines with different code pages.
            val_out = val_out + Asc(Mid(dati, cont, 1))
        Next
        ' Masking with 255 keeps only bits 0 to 7 of the running Long total, so the result is
        ' always in the range 0 to 255.
        Return 255 - (255 And val_out)

    End Function

    '---------------------------------------------------
    'Conversione da Esadecimale a Decimale
    '---------------------------------------------------
    Function Hex_To_Dec(ByVal esa As String) As Long

        ' Reads esa two characters at a time, starting from the right-hand end. Within each pair
        ' the first character is the high nibble. Pairs found nearer the end of the string get the
        ' larger weights, so the byte order is reversed. For example, "1234" gives 0x3412 = 13330,
        ' not 0x1234.
        Dim num1, num2 As String
        Dim Temp_Succ As Long
        Dim Temp_Prec As Long
        ' There are 33 slots, indices 0 to 32, and each pair uses two of them, so esa can have at
        ' most 32 characters. The result is a Long, so only up to 16 hex digits fit.
        Dim SaveTemp(32) As Long
        Dim Conta_Temp As Long
        Dim i As Integer
        Dim j As Long

        ' Starting at -1 means that after n pairs Conta_Temp equals 2n - 1. That is the index of
        ' the last stored nibble and also the highest power of 16 used below.
        Conta_Temp = -1
        Temp_Succ = 0

        ' The length is assumed to be even. With an odd length the last pair would ask Mid for
        ' position 0, which throws an ArgumentException. An empty string skips the loop and the
        ' function returns 0.
        For i = 0 To Len(esa) - 1 Step 2
            Conta_Temp = Conta_Temp + 2
            ' For i = 0 this takes the second-to-last character as the high nibble (num2) and the
            ' last character as the low nibble (num1).
            num2 = Mid(esa, Len(esa) - (i + 1), 1)
            num1 = Mid(esa, Len(esa) - (i), 1)

            'Conversione primo numero
            If (Asc(num2) >= 48) And (Asc(num2) <= 57) Then
                Temp_Prec = Val(num2)
            Else
                Select Case Asc(num2)
                    Case 65
                        Temp_Prec = 10
                    Case 66
                        Temp_Prec = 11
                    Case 67
                        Temp_Prec = 12
                    Case 68
                        Temp_Prec = 13
                    Case 69
                        Temp_Prec = 14
                    Case 70
                        Temp_Prec = 15
                    Case Else
                End Select
            End If

            If (Asc(num1) >= 48) And (Asc(num1) <= 57) Then
                Temp_Succ = Val(num1)
            Else
                Select Case Asc(num1)
                    Case 65
                        Temp_Succ = 10
                    Case 66
                        Temp_Succ = 11
                    Case 67
                        Temp_Succ = 12
                    Case 68
                        Temp_Succ = 13
                    Case 69
                        Temp_Succ = 14
                    Case 70
                        Temp_Succ = 15
                    Case Else
                End Select

            End If

            'salvo temporaneo
            SaveTemp(i) = Temp_Prec
            SaveTemp(i + 1) = Temp_Succ

        Next

        j = 0
        Hex_To_Dec = 0

        For j = 0 To Conta_Temp Step 1
            ' Index 0 gets the weight 16 ^ Conta_Temp. For "1234" the sum is 3*4096 + 4*256 + 1*16
            ' + 2 = 13330. The ^ operator works in Double, and the sum is converted back to Long
            ' each time it is stored.
            Hex_To_Dec = Hex_To_Dec + (SaveTemp(j) * (16 ^ (Conta_Temp - j)))
        Next

        Return Hex_To_Dec

    End Function

    '---------------------------------------------------
    'Conversione da Decimale a Esadecimale
    '---------------------------------------------------
    ''' <summary>
    ''' The converse of Hex_To_Dec: Bytes bytes of the value, low byte first, two hex digits each,
    ''' so 13330 with two bytes gives "1234". A negative value gives its two's complement.
    ''' </summary>
    Function Dec_To_Hex(ByVal Valore As Long, ByVal Bytes As Integer) As String
        Dec_To_Hex = ""
        For Indice = 0 To Bytes - 1
            Dec_To_Hex &= Right("0" & Hex((Valore >> (8 * Indice)) And 255), 2)
        Next
    End Function

End Module
