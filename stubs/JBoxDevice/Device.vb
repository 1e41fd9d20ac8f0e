' Stand-in for the eight-channel junction box, run with mono on the device side of a
' pseudo-terminal pair (see ../start-device.sh). It keeps the device's state in memory and answers
' each frame that Protocollo sends (STX + command + data + EOT) from that state. Each channel's
' input, in mV/V, is read again from a text file (one value a line, channel 1 first) whenever the
' readings are asked for.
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
    Private Salvataggi As Integer = 0
    ' Calibration of each channel: input at zero and at full scale (mV/V), and the capacity.
    Private ReadOnly Zero(7) As Double
    Private ReadOnly Span(7) As Double
    Private ReadOnly Portata(7) As Double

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
            If Carattere = STX Then
                Trama = ""
            ElseIf Carattere = EOT AndAlso Trama IsNot Nothing Then
                Porta.Write(STX & Esegui(Trama) & EOT)
                Trama = Nothing
            ElseIf Trama IsNot Nothing Then
                Trama &= Carattere
            End If
        Loop
    End Sub

    ''' <summary>
    ''' A number as hex, low byte first, as Hex_To_Dec reads it.
    ''' </summary>
    Function Esa(Valore As Long, Bytes As Integer) As String
        Esa = ""
        For Indice = 0 To Bytes - 1
            Esa &= Right("0" & Hex((Valore >> (8 * Indice)) And 255), 2)
        Next
    End Function

    Function Dati(Testo As String) As String
        Return ACK & Testo & Esa(Check_sum(Testo), 1)
    End Function

    Function Esegui(Comando As String) As String
        Select Case Left(Comando, 1)
            Case "V"
                Return Dati("V" & Modello & " " & Release.ToString("000"))
            Case "D"
                Return Dati(Esa(NumCanali, 1) & Esa(OutputRate, 1) & Esa(FiltroDigit, 1) & Esa(ValDiv, 1) & Esa(Indirizzo, 1) &
                            Esa(BaudCom2, 1) & Esa(Protoc, 1) & Esa(Compatib, 1) & Esa(FilterType, 1))
            Case "F"
                Return Dati(Esa(Formato, 1))
            Case "M"
                Return Dati(Esa(Salvataggi, 2))
            Case "W"
                Return Dati(Letture(Val(Mid(Comando, 2))))
        End Select
        Return NAK
    End Function

    ''' <summary>
    ''' The eight channels in the mode asked for: 0 weight in display divisions, 1 points,
    ''' 2 mV/V in millionths.
    ''' </summary>
    Function Letture(Modo As Integer) As String
        Dim Righe As String() = {}
        Try
            Righe = File.ReadAllLines(Ingresso)
        Catch ex As IOException
        End Try
        Dim Divisione = Choose(ValDiv Mod 3 + 1, 1, 2, 5) * 10 ^ (ValDiv \ 3 - 4)
        Letture = ""
        For Canale = 0 To 7
            Dim MilliV As Double = 0
            If Canale < Righe.Length Then MilliV = Val(Righe(Canale))
            Dim Valore As Long
            If Math.Abs(MilliV * PUNTI_MV) > PUNTI_MAX Then
                Valore = SOVRACCARICO
            ElseIf Modo = 0 Then
                Valore = Math.Round((MilliV - Zero(Canale)) / Span(Canale) * Portata(Canale) / Divisione)
            ElseIf Modo = 1 Then
                Valore = Math.Round(MilliV * PUNTI_MV)
            Else
                Valore = Math.Round(MilliV * 1000000)
            End If
            Letture &= Esa(Valore, 4)
        Next
    End Function

End Module
