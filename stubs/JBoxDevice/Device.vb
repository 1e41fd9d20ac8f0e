' Stand-in for the eight-channel junction box, run with mono on the device side of a
' pseudo-terminal pair (see ../start-device.sh). It keeps the device's state in memory and answers
' each frame that Protocollo sends (STX + command + data + EOT) from that state. Each channel's
' input, in mV/V, is read again from a text file (one value a line, channel 1 first) whenever the
' readings are asked for. Each value it is sent is checked against the device's range (NAK when
' outside) and kept, so that the reading commands report it back. After the boot command it takes
' the lines of an Intel HEX file instead, one record a line, answering ACK or NAK for each, and
' at the end-of-file record writes the image to PORT.firmware and leaves boot mode.
' Usage: mono JBoxDevice.exe PORT INPUTFILE [MODEL [RELEASE]]  (default model P35001, release 12)

Module Device

    Const STX As Char = ChrW(2)
    Const EOT As Char = ChrW(4)
    Const ACK As Char = ChrW(6)
    Const NAK As Char = ChrW(&H15)
    ' A 24-bit converter: 2,000,000 points a mV/V, overloaded past its range.
    Const PUNTI_MV As Double = 2000000
    Const PUNTI_MAX As Long = 8388607
    Const SOVRACCARICO As Long = &H80000000L

    Private Ingresso As String
    Private Modello As String = "P35001"
    Private Release As Integer = 12

    Private NumCanali As Integer = 4
    Private OutputRate As Integer = 1
    Private FiltroDigit As Integer = 3
    Private ValDiv As Integer = 12
    Private Indirizzo As Integer = 1
    Private BaudCom2 As Integer = 0
    Private Protoc As Integer = 2
    Private Compatib As Integer = 0
    Private FilterType As Integer = 1
    Private Formato As Integer = 0
    Private Asci485 As Integer = 0
    Private ReadOnly IP As Long() = {192, 168, 0, 100, 255, 255, 255, 0}
    Private DimIngresso As Long = 32
    Private DimUscita As Long = 32
    Private Salvataggi As Integer = 0
    Private Boot As Boolean = False
    Private ReadOnly Immagine As New SortedDictionary(Of Long, Byte)
    Private Base As Long = 0
    ' Calibration of each channel: input at zero and at full scale (mV/V), and the capacity, and
    ' the zero and span last stored in non-volatile memory.
    Private ReadOnly Zero(7) As Double
    Private ReadOnly Span(7) As Double
    Private ReadOnly Portata(7) As Double
    Private ReadOnly ZeroSalvato(7) As Double
    Private ReadOnly SpanSalvato(7) As Double

    Sub Main(args As String())
        Ingresso = args(1)
        If args.Length > 2 Then Modello = args(2)
        If args.Length > 3 Then Release = CInt(args(3))
        For Canale = 0 To 7
            Span(Canale) = 2
            Portata(Canale) = 200000
        Next
        Dim Porta As New SerialPort(args(0), 115200)
        Porta.ReadTimeout = SerialPort.InfiniteTimeout
        Porta.Open()
        Dim Trama As String = Nothing
        Do
            Dim Carattere = ChrW(Porta.ReadByte())
            If Boot Then
                If Carattere = ChrW(10) Then
                    Porta.Write(Record(Trama.Trim(), args(0) & ".firmware"))
                    Trama = ""
                Else
                    Trama &= Carattere
                End If
            ElseIf Carattere = STX Then
                Trama = ""
            ElseIf Carattere = EOT AndAlso Trama IsNot Nothing Then
                Porta.Write(STX & Esegui(Trama) & EOT)
                Trama = If(Boot, "", Nothing)
            ElseIf Trama IsNot Nothing Then
                Trama &= Carattere
            End If
        Loop
    End Sub

    Function Dati(Testo As String) As String
        Return ACK & Testo & Dec_To_Hex(Check_sum(Testo), 1)
    End Function

    ''' <summary>
    ''' A signed value from the hex digits at Da (1-based) of Testo, Bytes bytes long.
    ''' </summary>
    Function Numero(Testo As String, Da As Integer, Bytes As Integer) As Long
        Numero = Hex_To_Dec(Mid(Testo, Da, Bytes * 2))
        If Numero >= 2 ^ (8 * Bytes - 1) Then Numero -= CLng(2 ^ (8 * Bytes))
    End Function

    Function Esegui(Comando As String) As String
        Select Case Left(Comando, 1)
            Case "V"
                Return Dati("V" & Modello & " " & Release.ToString("000"))
            Case "D"
                Return Dati(Dec_To_Hex(NumCanali, 1) & Dec_To_Hex(OutputRate, 1) & Dec_To_Hex(FiltroDigit, 1) & Dec_To_Hex(ValDiv, 1) & Dec_To_Hex(Indirizzo, 1) &
                            Dec_To_Hex(BaudCom2, 1) & Dec_To_Hex(Protoc, 1) & Dec_To_Hex(Compatib, 1) & Dec_To_Hex(FilterType, 1))
            Case "F"
                Return Dati(Dec_To_Hex(Formato, 1))
            Case "M"
                Return Dati(Dec_To_Hex(Salvataggi, 2))
            Case "W"
                Return Dati(Letture(Val(Mid(Comando, 2))))
            Case "O"
                For Canale = 0 To 7
                    Zero(Canale) = -0.5
                    Span(Canale) = 2
                    Portata(Canale) = 200000
                Next
                Return ACK
        End Select
        Select Case Comando
            Case "I0"
                Return Dati(String.Concat(IP.Select(Function(Parte) Dec_To_Hex(Parte, 1))))
            Case "E0"
                Return Dati(Dec_To_Hex(DimIngresso, 1) & Dec_To_Hex(DimUscita, 1))
        End Select
        ' Commands with data: one letter, or a letter and a digit, then the data and its checksum.
        Dim Codice = Left(Comando, If(Comando Like "[IEKZYQ]#*", 2, 1))
        If Len(Comando) < Len(Codice) + 2 Then Return NAK
        Dim Valori = Mid(Comando, Len(Codice) + 1, Len(Comando) - Len(Codice) - 2)
        If Hex_To_Dec(Right(Comando, 2)) <> Check_sum(Valori) Then Return NAK
        Return If(Imposta(Codice, Valori), ACK, NAK)
    End Function

    ''' <summary>
    ''' Carries out a command that sets a value, when the value is in the device's range.
    ''' </summary>
    Function Imposta(Codice As String, Valori As String) As Boolean
        Dim Valore = If(Len(Valori) >= 2, Numero(Valori, 1, 1), -1)
        Select Case Codice
            Case "C"
                If Valore < 1 Or Valore > 8 Then Return False
                NumCanali = Valore
            Case "R"
                If Valore < 0 Or Valore > If(FilterType = 0, 4, 9) Then Return False
                OutputRate = Valore
            Case "L"
                If Valore < 0 Or Valore > 9 Then Return False
                FiltroDigit = Valore
            Case "U"
                If Valore < 0 Or Valore > 17 Then Return False
                ValDiv = Valore
            Case "A"
                Valore = Numero(Valori, 1, 2)
                If Valore < 1 Or Valore > 247 Then Return False
                Indirizzo = Valore
            Case "B"
                If Valore < 0 Or Valore > 8 Then Return False
                BaudCom2 = Valore
            Case "T"
                If Valore < 0 Or Valore > 3 Then Return False
                Formato = Valore
            Case "K0"
                If Valore < 0 Or Valore > 2 Then Return False
                Compatib = Valore
            Case "K1"
                If Valore < 0 Or Valore > 2 Then Return False
                Asci485 = Valore
            Case "P"
                If Valore < 0 Or Valore > 6 Then Return False
                Protoc = Valore
            Case "I1"
                Dim Parti = Enumerable.Range(0, 8).Select(Function(Parte) Numero(Valori, Parte * 4 + 1, 2)).ToArray()
                If Len(Valori) <> 32 OrElse Parti.Any(Function(Parte) Parte < 0 Or Parte > 255) Then Return False
                Array.Copy(Parti, IP, 8)
            Case "E1"
                Dim Ingresso_ = Hex_To_Dec(Mid(Valori, 1, 2)), Uscita = Hex_To_Dec(Mid(Valori, 3, 2))
                If Len(Valori) <> 4 OrElse Not (AreaValida(Ingresso_) And AreaValida(Uscita)) Then Return False
                DimIngresso = Ingresso_
                DimUscita = Uscita
            Case "X"
                Salvataggi = 0
            Case "S"
                Salvataggi += 1
            Case "G"
                Boot = True
                Immagine.Clear()
                Base = 0
            Case "Z0", "Z1"
                Dim Canali = CanaliScelti(Valore)
                Dim Peso = If(Len(Valori) = 10, Numero(Valori, 3, 4) * Divisione(), 0)
                If Canali Is Nothing Or (Codice = "Z1" And Peso <= 0) Then Return False
                Dim Ingressi = LeggiIngressi()
                If Codice = "Z0" Then
                    For Each Canale In Canali
                        Zero(Canale) = Ingressi(Canale)
                    Next
                Else
                    ' The spans change by one factor, so that the chosen channels together read Peso.
                    Dim Attuale = Canali.Sum(Function(Canale) (Ingressi(Canale) - Zero(Canale)) / Span(Canale) * Portata(Canale))
                    If Attuale <= 0 Then Return False
                    For Each Canale In Canali
                        Span(Canale) *= Attuale / Peso
                    Next
                End If
            Case "Y0", "Y1"
                If Valore < 1 Or Valore > NumCanali Then Return False
                If Codice = "Y0" Then ZeroSalvato(Valore - 1) = Zero(Valore - 1) Else SpanSalvato(Valore - 1) = Span(Valore - 1)
                Salvataggi += 1
            Case "Q0"
                If Valore < 1 Or Valore > 8 Or Len(Valori) <> 10 Then Return False
                Zero(Valore - 1) = Numero(Valori, 3, 4) / 1000000
            Case "Q1"
                If Valore < 1 Or Valore > 8 Or Len(Valori) <> 18 Then Return False
                If Numero(Valori, 3, 4) <= 0 Or Numero(Valori, 11, 4) <= 0 Then Return False
                Span(Valore - 1) = Numero(Valori, 3, 4) / 1000000
                Portata(Valore - 1) = Numero(Valori, 11, 4)
            Case Else
                Return False
        End Select
        Return True
    End Function

    Function AreaValida(Dimensione As Long) As Boolean
        Return Dimensione >= 32 And Dimensione <= 128 And Dimensione Mod 32 = 0
    End Function

    ''' <summary>
    ''' Channel index 0 to 7 for one channel in use, 8 for all in use; Nothing for any other.
    ''' </summary>
    Function CanaliScelti(Indice As Long) As Integer()
        If Indice = 8 Then Return Enumerable.Range(0, NumCanali).ToArray()
        If Indice >= 0 And Indice < NumCanali Then Return {CInt(Indice)}
        Return Nothing
    End Function

    Function Divisione() As Double
        Return Choose(ValDiv Mod 3 + 1, 1, 2, 5) * 10 ^ (ValDiv \ 3 - 4)
    End Function

    ''' <summary>
    ''' Each channel's input in mV/V, from the input file (0 where it has no line).
    ''' </summary>
    Function LeggiIngressi() As Double()
        Dim Righe As String() = {}
        Try
            Righe = File.ReadAllLines(Ingresso)
        Catch ex As IOException
        End Try
        Dim Ingressi(7) As Double
        For Canale = 0 To Math.Min(7, Righe.Length - 1)
            Ingressi(Canale) = Val(Righe(Canale))
        Next
        Return Ingressi
    End Function

    ''' <summary>
    ''' One record of an Intel HEX file in boot mode: ACK when its length and checksum hold (data is
    ''' kept, an extended address record moves the base, end of file writes the image to Uscita,
    ''' gaps as FF, and leaves boot mode), NAK otherwise.
    ''' </summary>
    Function Record(Riga As String, Uscita As String) As String
        If Not Riga Like ":*" Or Len(Riga) < 11 Or Len(Riga) Mod 2 = 0 Then Return NAK
        Dim Valori(Len(Riga) \ 2 - 1) As Integer
        For Indice = 0 To Valori.Length - 1
            If Not Mid(Riga, Indice * 2 + 2, 2) Like "[0-9A-Fa-f][0-9A-Fa-f]" Then Return NAK
            Valori(Indice) = Convert.ToInt32(Mid(Riga, Indice * 2 + 2, 2), 16)
        Next
        If Valori.Sum() Mod 256 <> 0 Or Valori(0) <> Valori.Length - 5 Then Return NAK
        Dim Indirizzo = Base + Valori(1) * 256 + Valori(2)
        Select Case Valori(3)
            Case 0
                For Indice = 0 To Valori(0) - 1
                    Immagine(Indirizzo + Indice) = Valori(4 + Indice)
                Next
            Case 1
                Dim Contenuto As New List(Of Byte)
                If Immagine.Count > 0 Then
                    For Posizione = Immagine.Keys.First() To Immagine.Keys.Last()
                        Contenuto.Add(If(Immagine.ContainsKey(Posizione), Immagine(Posizione), CByte(255)))
                    Next
                End If
                File.WriteAllBytes(Uscita, Contenuto.ToArray())
                Boot = False
            Case 2
                Base = (Valori(4) * 256 + Valori(5)) * 16
            Case 4
                Base = (Valori(4) * 256 + Valori(5)) * 65536
        End Select
        Return ACK
    End Function

    ''' <summary>
    ''' The eight channels in the mode asked for: 0 weight in display divisions, 1 points,
    ''' 2 mV/V in millionths.
    ''' </summary>
    Function Letture(Modo As Integer) As String
        Dim Ingressi = LeggiIngressi()
        Letture = ""
        For Canale = 0 To 7
            Dim MilliV As Double = Ingressi(Canale)
            Dim Valore As Long
            If Math.Abs(MilliV * PUNTI_MV) > PUNTI_MAX Then
                Valore = SOVRACCARICO
            ElseIf Modo = 0 Then
                Valore = Math.Round((MilliV - Zero(Canale)) / Span(Canale) * Portata(Canale) / Divisione())
            ElseIf Modo = 1 Then
                Valore = Math.Round(MilliV * PUNTI_MV)
            Else
                Valore = Math.Round(MilliV * 1000000)
            End If
            Letture &= Dec_To_Hex(Valore, 4)
        Next
    End Function

End Module
