Module Protocollo

    '-----------------------------------------------------------------
    ' Protocollo seriale con la JBOX
    ' Trama inviata: STX + comando + dati + EOT. Risposta: STX + ACK (o NAK) + dati + EOT.
    ' Dove passano numeri o dati, questi sono in esadecimale (letti con Hex_To_Dec) seguiti da
    ' due cifre esadecimali di Check_sum.
    '-----------------------------------------------------------------

    ''' <summary>
    ''' Sends one command the way TaraDefault does and returns the data of an accepted reply,
    ''' without its checksum ("" for a plain acceptance). A refused reply returns Nothing at once; no reply,
    ''' a bad checksum or a closed port are tried again, seven times in all, and then end with
    ''' Testo_ErrCom or Testo_ErrPort, unless Silenzioso is True, as for the polling reads.
    ''' </summary>
    Private Function Scambia(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Comando As String, ByVal Silenzioso As Boolean) As String
        Dim Rispo As String
        Dim ParteA As Char
        Dim Dati As String
        Dim Num_Letture As Byte = 0
        Do
            Rispo = ""
            ParteA = Nothing
            If PortSerial.IsOpen = True Then
                PortSerial.DiscardInBuffer()
                PortSerial.Write(Chr(&H2) + Comando + Chr(&H4))
                Variabili.timeout_com = 5
                Tempo.Interval = 100
                Tempo.Start()
                Try
                    Do
                        If PortSerial.BytesToRead Then
                            ParteA = Chr(PortSerial.ReadByte())
                            Rispo = Rispo & ParteA
                        Else
                            Application.DoEvents() 'aspetta risposta seriale
                        End If
                    Loop While (ParteA <> Chr(&H4)) And Variabili.timeout_com
                Catch ex As Exception
                End Try
                If ParteA = Chr(&H4) And Len(Rispo) >= 3 Then
                    If Mid(Rispo, 2, 1) <> Chr(&H6) Then Return Nothing 'valore rifiutato
                    Dati = Mid(Rispo, 3, Len(Rispo) - 3)
                    If Dati = "" Then Return Dati
                    If Len(Dati) >= 2 AndAlso Hex_To_Dec(Right(Dati, 2)) = Check_sum(Left(Dati, Len(Dati) - 2)) Then
                        Return Left(Dati, Len(Dati) - 2)
                    End If
                End If
                If Num_Letture > 5 Then
                    If Not Silenzioso Then MsgBox(Variabili.Testo_ErrCom, MsgBoxStyle.Critical)
                    Return Nothing
                End If
                Num_Letture += 1
            Else
                If Num_Letture > 5 Then
                    If Not Silenzioso Then MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)
                    Return Nothing
                End If
                Num_Letture += 1
                If PortSerial.IsOpen = False Then PortSerial.Open()
            End If
        Loop
    End Function

    ''' <summary>
    ''' A signed 32-bit value sent as eight hex digits; &amp;H80000000 marks an overloaded channel.
    ''' </summary>
    Private Function Valore_32(ByVal Esa As String) As Long
        Valore_32 = Hex_To_Dec(Esa)
        If Valore_32 > &H7FFFFFFF Then Valore_32 -= &H100000000L
    End Function

    Public Function Leggi_versione(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As String
        Leggi_versione = Scambia(PortSerial, Tempo, "V", False)
        If Leggi_versione Is Nothing Then Leggi_versione = ""
    End Function

    ''' <summary>
    ''' Reads the device settings, one byte each: channels, output rate, digital filter, division
    ''' index, address, Com2 baud index, fieldbus protocol, compatibility and filter type.
    ''' </summary>
    Public Function Leggi_dati_imp(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Dim Dati As String = Scambia(PortSerial, Tempo, "D", False)
        If Len(Dati) < 18 Then Return False
        Variabili.numCanali_Read = Hex_To_Dec(Mid(Dati, 1, 2))
        Variabili.OutputRate_Read = Hex_To_Dec(Mid(Dati, 3, 2))
        Variabili.FiltroDigit_Read = Hex_To_Dec(Mid(Dati, 5, 2))
        Variabili.val_div_Read = Hex_To_Dec(Mid(Dati, 7, 2))
        ' The division list runs 0.0001, 0.0002, 0.0005, 0.001 ... 50, as ComboBoxVD shows it.
        Variabili.DisplayDiv_Read = Choose(Variabili.val_div_Read Mod 3 + 1, 1, 2, 5) * 10 ^ (Variabili.val_div_Read \ 3 - 4)
        Variabili.Indirizzo_Read = Hex_To_Dec(Mid(Dati, 9, 2))
        Variabili.BaudCom2_Read = Hex_To_Dec(Mid(Dati, 11, 2))
        Variabili.Protoc_Read = Hex_To_Dec(Mid(Dati, 13, 2))
        Variabili.Compatib_Read = Hex_To_Dec(Mid(Dati, 15, 2))
        Variabili.Filter_Type = Hex_To_Dec(Mid(Dati, 17, 2))
        Return True
    End Function

    Public Function Leggi_Format(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Dim Dati As String = Scambia(PortSerial, Tempo, "F", False)
        If Len(Dati) < 2 Then Return False
        Variabili.FormatCom2_Read = Hex_To_Dec(Dati)
        Return True
    End Function

    ''' <summary>
    ''' Reads the eight channels in the mode flag_leggi_dati names: PESO_LORDO weight (in display
    ''' divisions), PUNTI points, MILLIVOLT mV/V in millionths.
    ''' </summary>
    Public Function Leggi_valori(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Dim Dati As String = Scambia(PortSerial, Tempo, "W" & Variabili.flag_leggi_dati, True)
        Dim Valore As Long
        If Len(Dati) < 64 Then Return False
        For Canale = 0 To 7
            Valore = Valore_32(Mid(Dati, Canale * 8 + 1, 8))
            If Valore = -&H80000000L Then
                Variabili.Peso_Rx(Canale) = "   O-L  "
            ElseIf Variabili.flag_leggi_dati = Variabili.PESO_LORDO Then
                Variabili.Peso_Rx(Canale) = Formatta_Peso(Valore * Variabili.DisplayDiv_Read)
            ElseIf Variabili.flag_leggi_dati = Variabili.PUNTI Then
                Variabili.Peso_Rx(Canale) = CStr(Valore)
            Else
                Variabili.Peso_Rx(Canale) = (Valore / 1000000).ToString("0.0000", Globalization.CultureInfo.InvariantCulture)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' A weight rounded to the display division, with as many decimals as the division has.
    ''' </summary>
    Public Function Formatta_Peso(ByVal Peso As Double) As String
        Dim Decimali As Integer = Math.Max(0, 4 - CInt(Variabili.val_div_Read) \ 3)
        Return (Math.Round(Peso / Variabili.DisplayDiv_Read) * Variabili.DisplayDiv_Read).ToString("F" & Decimali, Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function Leggi_Mem(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As String
        Dim Dati As String = Scambia(PortSerial, Tempo, "M", True)
        If Len(Dati) < 2 Then Return ""
        Return CStr(Hex_To_Dec(Dati))
    End Function

    '-----------------------------------------------------------------
    ' Impostazioni, taratura, salvataggio e boot
    '-----------------------------------------------------------------

    ''' <summary>
    ''' Sends a command with its data in hex and the data's checksum; True when the device accepts it.
    ''' </summary>
    Private Function Imposta(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Comando As String, ByVal Dati As String) As Boolean
        Return Scambia(PortSerial, Tempo, Comando & Dati & Dec_To_Hex(Check_sum(Dati), 1), False) IsNot Nothing
    End Function

    Public Function Imp_canali(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canali As Byte) As Boolean
        Return Imposta(PortSerial, Tempo, "C", Dec_To_Hex(Canali, 1))
    End Function

    Public Function Imp_rate(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Byte) As Boolean
        Return Imposta(PortSerial, Tempo, "R", Dec_To_Hex(Indice, 1))
    End Function

    Public Function Imp_filter(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Filtro As Byte) As Boolean
        Return Imposta(PortSerial, Tempo, "L", Dec_To_Hex(Filtro, 1))
    End Function

    Public Function Imp_valdiv(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Byte) As Boolean
        Return Imposta(PortSerial, Tempo, "U", Dec_To_Hex(Indice, 1))
    End Function

    Public Function Imp_Addr(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indirizzo As Object) As Boolean
        Return Imposta(PortSerial, Tempo, "A", Dec_To_Hex(Val(Indirizzo), 2))
    End Function

    Public Function Imp_Baud(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Byte) As Boolean
        Return Imposta(PortSerial, Tempo, "B", Dec_To_Hex(Indice, 1))
    End Function

    ''' <summary>
    ''' Sets the Com2 format; once the device takes it, it is also the format the form goes back to.
    ''' </summary>
    Public Function Imp_Formato(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Byte) As Boolean
        If Not Imposta(PortSerial, Tempo, "T", Dec_To_Hex(Indice, 1)) Then Return False
        Variabili.FormatoCom2 = Indice
        Variabili.FormatCom2_Read = Indice
        Return True
    End Function

    Public Function Imp_Compatib(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Byte) As Boolean
        Return Imposta(PortSerial, Tempo, "K0", Dec_To_Hex(Indice, 1))
    End Function

    Public Function Imp_Asci_485(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Byte) As Boolean
        Return Imposta(PortSerial, Tempo, "K1", Dec_To_Hex(Indice, 1))
    End Function

    Public Function Imp_Protoc(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Fieldbus As Object) As Boolean
        Return Imposta(PortSerial, Tempo, "P", Dec_To_Hex(Fieldbus, 1))
    End Function

    ''' <summary>
    ''' Sends AddrIP1 to AddrIP4 and Musk1 to Musk4, two bytes each.
    ''' </summary>
    Public Function Imp_AddrIP(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Return Imposta(PortSerial, Tempo, "I1", Dec_To_Hex(Variabili.AddrIP1, 2) & Dec_To_Hex(Variabili.AddrIP2, 2) & Dec_To_Hex(Variabili.AddrIP3, 2) & Dec_To_Hex(Variabili.AddrIP4, 2) &
                       Dec_To_Hex(Variabili.Musk1, 2) & Dec_To_Hex(Variabili.Musk2, 2) & Dec_To_Hex(Variabili.Musk3, 2) & Dec_To_Hex(Variabili.Musk4, 2))
    End Function

    ''' <summary>
    ''' Reads the IP address and the mask, one byte each part, into AddrIP1 to AddrIP4 and Musk1 to Musk4.
    ''' </summary>
    Public Function Read_AddrIP(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Dim Dati As String = Scambia(PortSerial, Tempo, "I0", False)
        If Len(Dati) < 16 Then Return False
        Variabili.AddrIP1 = Hex_To_Dec(Mid(Dati, 1, 2))
        Variabili.AddrIP2 = Hex_To_Dec(Mid(Dati, 3, 2))
        Variabili.AddrIP3 = Hex_To_Dec(Mid(Dati, 5, 2))
        Variabili.AddrIP4 = Hex_To_Dec(Mid(Dati, 7, 2))
        Variabili.Musk1 = Hex_To_Dec(Mid(Dati, 9, 2))
        Variabili.Musk2 = Hex_To_Dec(Mid(Dati, 11, 2))
        Variabili.Musk3 = Hex_To_Dec(Mid(Dati, 13, 2))
        Variabili.Musk4 = Hex_To_Dec(Mid(Dati, 15, 2))
        Return True
    End Function

    Public Function Imp_Dimensioni(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Dim_Input As Byte, ByVal Dim_Output As Byte) As Boolean
        Return Imposta(PortSerial, Tempo, "E1", Dec_To_Hex(Dim_Input, 1) & Dec_To_Hex(Dim_Output, 1))
    End Function

    ''' <summary>
    ''' Reads the sizes of the fieldbus input and output areas into Input_Dim and Output_Dim.
    ''' </summary>
    Public Function Read_Dimens(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Dim Dati As String = Scambia(PortSerial, Tempo, "E0", False)
        If Len(Dati) < 4 Then Return False
        Variabili.Input_Dim = Hex_To_Dec(Mid(Dati, 1, 2))
        Variabili.Output_Dim = Hex_To_Dec(Mid(Dati, 3, 2))
        Return True
    End Function

    ''' <summary>
    ''' Clears the device's counter of saves performed.
    ''' </summary>
    Public Function Azzera(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Return Imposta(PortSerial, Tempo, "X", "")
    End Function

    ''' <summary>
    ''' Dead-weight zero: the present input of channel Canale (0 to 7, 8 all) becomes its zero.
    ''' </summary>
    Public Function TaraZero(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canale As Byte) As Boolean
        Return Imposta(PortSerial, Tempo, "Z0", Dec_To_Hex(Canale, 1))
    End Function

    ''' <summary>
    ''' Dead-weight full scale: the present input of channel Canale (0 to 7, 8 all) is to read the
    ''' known weight Peso, sent in display divisions.
    ''' </summary>
    Public Function TaraSpan(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canale As Byte, ByVal Peso As String) As Boolean
        Return Imposta(PortSerial, Tempo, "Z1", Dec_To_Hex(Canale, 1) & Dec_To_Hex(Math.Round(Val(Peso) / Variabili.DisplayDiv_Read), 4))
    End Function

    ''' <summary>
    ''' Stores the zero of cell Canale (1 to 8) in the device's non-volatile memory.
    ''' </summary>
    Public Function SaveZero(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canale As Byte) As Boolean
        Return Imposta(PortSerial, Tempo, "Y0", Dec_To_Hex(Canale, 1))
    End Function

    ''' <summary>
    ''' Stores the span of cell Canale (1 to 8) in the device's non-volatile memory.
    ''' </summary>
    Public Function SaveSpan(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canale As Byte) As Boolean
        Return Imposta(PortSerial, Tempo, "Y1", Dec_To_Hex(Canale, 1))
    End Function

    ''' <summary>
    ''' Data-sheet zero of channel Canale (1 to 8) in mV/V, sent in millionths.
    ''' </summary>
    Public Function Taratura_Sheet_Zero(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canale As Object, ByVal Zero As Double) As Boolean
        Return Imposta(PortSerial, Tempo, "Q0", Dec_To_Hex(Canale, 1) & Dec_To_Hex(Math.Round(Zero * 1000000), 4))
    End Function

    ''' <summary>
    ''' Data-sheet span of channel Canale (1 to 8): MilliV, the mV/V at full scale in millionths, and
    ''' the capacity.
    ''' </summary>
    Public Function Taratura_Sheet_Span(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canale As Object, ByVal MilliV As Object, ByVal Capac As Double) As Boolean
        Return Imposta(PortSerial, Tempo, "Q1", Dec_To_Hex(Canale, 1) & Dec_To_Hex(Math.Round(MilliV), 4) & Dec_To_Hex(Math.Round(Capac), 4))
    End Function

    ''' <summary>
    ''' Saves the configuration in the device's memory, which counts it among the saves performed.
    ''' </summary>
    Public Function Save_Dati(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Return Imposta(PortSerial, Tempo, "S", "")
    End Function

    ''' <summary>
    ''' Puts the device in boot mode, where it takes a firmware file (see Program).
    ''' </summary>
    Public Function Go_Boot(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Return Imposta(PortSerial, Tempo, "G", "")
    End Function

End Module
