' Handles the form's serial-port work from a single timer tick. Timer1_Tick branches on the shared
' Variabili.flag_operazione. On LEGGI_PESO it polls the channel weights; any other value, set
' outside this method, selects one device operation. Each such operation stops Timer1, opens
' SerialPort1 if needed, calls a Protocollo routine with Timer2, copies the result into controls
' or shared Variabili fields, then sets the flag back to LEGGI_PESO and restarts Timer1. The poll
' closes the port after every reading, while most one-shot operations leave it open for the next
' poll to close. Configuration is saved to and reloaded from a twelve-row semicolon-separated
' file, readings can be appended as a log to the same path, and the exit and boot cases hand
' control to another form and close this one.
Imports System.Threading
Imports System.IO

Partial Public Class CalibrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because Timer1 raises Tick, this handler runs on the form's thread and sets controls
    ''' directly. Each branch stops Timer1 before it does serial I/O or shows a message box, so a
    ''' new tick cannot start this handler again while the branch waits, including during the
    ''' DoEvents loops further down.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Try

            ' These locals are all Byte, so assigning a Val result or a SelectedIndex to them is a
            ' narrowing conversion. Values round to the nearest even whole number, so "3.5"
            ' becomes 4 and "2.5" becomes 2. Anything below 0 or above 255, including a
            ' SelectedIndex of -1 from an empty combo, raises OverflowException, which the outer
            ' handler reports.
            Dim ind_ch As Byte
            Dim Val_div_index As Byte
            Dim indice_rate As Byte
            Dim indice_filtro As Byte
            Dim indice_compatib As Byte
            Dim indice_formato As Byte
            ' flag_operazione selects what this tick does. LEGGI_PESO is the normal poll; each other
            ' value is a one-shot operation that stops Timer1 first, so no further tick starts
            ' while it runs, and then sets the flag back to 0 and restarts Timer1.
            Select Case Variabili.flag_operazione

                ' The panel and IP-field visibility below is worked out again on every poll, so a
                ' change to Protoc or Num_Programma shows on screen at the next tick without any
                ' other refresh call.
                Case Variabili.LEGGI_PESO
                    'gestione timer aperto in configurazione

                    If Variabili.Protoc = Variabili.PROFINET Or Variabili.Protoc = Variabili.ETHERNET_IP Or Variabili.Protoc = Variabili.ETHERCAT Then
                        ' PROFINET, ETHERNET_IP and ETHERCAT always show the Ethernet panel,
                        ' whatever the program number.
                        PanelEthernet.Visible = True
                        ' Programs 19 and 35001 also show PanelDim when PROFINET, ETHERNET_IP or
                        ' ETHERCAT is selected.
                        If Variabili.Num_Programma = 19 Or Variabili.Num_Programma = 35001 Then PanelDim.Visible = True Else PanelDim.Visible = False
                    ElseIf Variabili.Protoc = Variabili.PROFIBUS Then
                        ' For PROFIBUS only PanelDim is set. PanelEthernet keeps whatever
                        ' visibility an earlier tick gave it.
                        PanelDim.Visible = True
                    Else
                        ' With any other protocol, program 35002 still shows the Ethernet panel
                        ' and every program hides PanelDim.
                        If Variabili.Num_Programma = 35002 Then PanelEthernet.Visible = True Else PanelEthernet.Visible = False
                        PanelDim.Visible = False
                    End If
                    ' Other program numbers never touch the IP and subnet fields here, so those
                    ' fields keep the visibility they had when the form was set up.
                    If Variabili.Num_Programma = 19 Or Variabili.Num_Programma = 35001 Then
                        ' For programs 19 and 35001, PROFINET and ETHERCAT hide the IP and subnet
                        ' fields and their buttons; any other protocol shows them.
                        If Variabili.Protoc = Variabili.PROFINET Or Variabili.Protoc = Variabili.ETHERCAT Then
                            Address_IP.Visible = False
                            BoxIP1.Visible = False
                            BoxIP2.Visible = False
                            BoxIP3.Visible = False
                            BoxIP4.Visible = False

                            Subnet.Visible = False
                            BoxMusk1.Visible = False
                            BoxMusk2.Visible = False
                            BoxMusk3.Visible = False
                            BoxMusk4.Visible = False

                            Butt_ProgIP.Visible = False
                            Butt_ReadIP.Visible = False

                        Else
                            Address_IP.Visible = True
                            BoxIP1.Visible = True
                            BoxIP2.Visible = True
                            BoxIP3.Visible = True
                            BoxIP4.Visible = True

                            Subnet.Visible = True
                            BoxMusk1.Visible = True
                            BoxMusk2.Visible = True
                            BoxMusk3.Visible = True
                            BoxMusk4.Visible = True

                            Butt_ProgIP.Visible = True
                            Butt_ReadIP.Visible = True
                        End If
                    End If
                    ' Timer1 stops only after the layout update and just before the serial
                    ' exchange. The inner Try restarts it on both success and failure.
                    Timer1.Stop()

                    Try
                        If SerialPort1.IsOpen = False Then
                            SerialPort1.Open()    ' apertura della porta
                        End If
                        ' On success, Peso_Rx(0) to Peso_Rx(7) hold the text shown in the eight
                        ' weight boxes. The overload marker is the exact eight-character string "
                        ' O-L  ", compared as text.
                        If Protocollo.Leggi_valori(SerialPort1, Timer2) = True Then
                            Peso1.Text = Variabili.Peso_Rx(0)
                            ' Channels 1 and 2 are shown whatever NumCanali is. For example, a
                            ' reading of "     120" is shown in white, and "   O-L  " is shown in
                            ' red.
                            If Peso1.Text <> "   O-L  " Then Peso1.ForeColor = Color.White Else Peso1.ForeColor = Color.Red
                            Peso2.Text = Variabili.Peso_Rx(1)
                            If Peso2.Text <> "   O-L  " Then Peso2.ForeColor = Color.White Else Peso2.ForeColor = Color.Red

                            ' For each channel above NumCanali, both the box and the Peso_Rx slot
                            ' are blanked. Val("") is 0, so the sum below includes all eight slots
                            ' and unused channels add nothing. With NumCanali = 2 and readings 120
                            ' and 80, slots 2 to 7 are empty and the total is 200.
                            If Variabili.NumCanali > 2 Then
                                Peso3.Text = Variabili.Peso_Rx(2)
                                If Peso3.Text <> "   O-L  " Then Peso3.ForeColor = Color.White Else Peso3.ForeColor = Color.Red
                            Else
                                Peso3.Text = ""
                                Variabili.Peso_Rx(2) = ""
                            End If
                            If Variabili.NumCanali > 3 Then
                                Peso4.Text = Variabili.Peso_Rx(3)
                                If Peso4.Text <> "   O-L  " Then Peso4.ForeColor = Color.White Else Peso4.ForeColor = Color.Red
                            Else
                                Peso4.Text = ""
                                Variabili.Peso_Rx(3) = ""
                            End If

                            If Variabili.NumCanali > 4 Then
                                Peso5.Text = Variabili.Peso_Rx(4)
                                If Peso5.Text <> "   O-L  " Then Peso5.ForeColor = Color.White Else Peso5.ForeColor = Color.Red
                            Else
                                Peso5.Text = ""
                                Variabili.Peso_Rx(4) = ""
                            End If

                            If Variabili.NumCanali > 5 Then
                                Peso6.Text = Variabili.Peso_Rx(5)
                                If Peso6.Text <> "   O-L  " Then Peso6.ForeColor = Color.White Else Peso6.ForeColor = Color.Red
                            Else
                                Peso6.Text = ""
                                Variabili.Peso_Rx(5) = ""
                            End If

                            If Variabili.NumCanali > 6 Then
                                Peso7.Text = Variabili.Peso_Rx(6)
                                If Peso7.Text <> "   O-L  " Then Peso7.ForeColor = Color.White Else Peso7.ForeColor = Color.Red
                            Else
                                Peso7.Text = ""
                                Variabili.Peso_Rx(6) = ""
                            End If

                            If Variabili.NumCanali > 7 Then
                                Peso8.Text = Variabili.Peso_Rx(7)
                                If Peso8.Text <> "   O-L  " Then Peso8.ForeColor = Color.White Else Peso8.ForeColor = Color.Red
                            Else
                                Peso8.Text = ""
                                Variabili.Peso_Rx(7) = ""
                            End If

                            ' The total is worked out only when none of the eight boxes holds the
                            ' overload marker. A single overloaded channel marks the total as
                            ' overloaded instead of adding a partial sum.
                            If Peso3.Text <> "   O-L  " And Peso2.Text <> "   O-L  " And Peso1.Text <> "   O-L  " And Peso4.Text <> "   O-L  " And Peso5.Text <> "   O-L  " And Peso6.Text <> "   O-L  " And Peso7.Text <> "   O-L  " And Peso8.Text <> "   O-L  " Then

                                ' In PESO_LORDO mode the sum goes through
                                ' Protocollo.Formatta_Peso. Otherwise it is formatted as a whole
                                ' number, so 120 + 80 gives "200" and 199.6 rounds to "200".
                                If Variabili.flag_leggi_dati = Variabili.PESO_LORDO Then
                                    PesoTotale.Text = Protocollo.Formatta_Peso(Val(Variabili.Peso_Rx(0)) + Val(Variabili.Peso_Rx(1)) + Val(Variabili.Peso_Rx(2)) + Val(Variabili.Peso_Rx(3)) + Val(Variabili.Peso_Rx(4)) + Val(Variabili.Peso_Rx(5)) + Val(Variabili.Peso_Rx(6)) + Val(Variabili.Peso_Rx(7)))
                                Else
                                    PesoTotale.Text = Format(Val(Variabili.Peso_Rx(0)) + Val(Variabili.Peso_Rx(1)) + Val(Variabili.Peso_Rx(2)) + Val(Variabili.Peso_Rx(3)) + Val(Variabili.Peso_Rx(4)) + Val(Variabili.Peso_Rx(5)) + Val(Variabili.Peso_Rx(6)) + Val(Variabili.Peso_Rx(7)), "#######0")
                                End If
                                PesoTotale.ForeColor = Color.White
                            Else
                                PesoTotale.Text = "   O-L  "
                                PesoTotale.ForeColor = Color.Red

                            End If
                        Else
                            ' A failed read puts the error text in red into all eight boxes,
                            ' including channels above NumCanali, and leaves PesoTotale with the
                            ' text of the last good poll.
                            Peso3.Text = Variabili.TestoMsgErr
                            Peso3.ForeColor = Color.Red
                            Peso2.Text = Variabili.TestoMsgErr
                            Peso2.ForeColor = Color.Red
                            Peso1.Text = Variabili.TestoMsgErr
                            Peso1.ForeColor = Color.Red
                            Peso4.Text = Variabili.TestoMsgErr
                            Peso4.ForeColor = Color.Red
                            Peso5.Text = Variabili.TestoMsgErr
                            Peso5.ForeColor = Color.Red
                            Peso6.Text = Variabili.TestoMsgErr
                            Peso6.ForeColor = Color.Red
                            Peso7.Text = Variabili.TestoMsgErr
                            Peso7.ForeColor = Color.Red
                            Peso8.Text = Variabili.TestoMsgErr
                            Peso8.ForeColor = Color.Red
                        End If
                        ' The memory read runs after every poll, whether or not Leggi_valori
                        ' succeeded, and its text is appended to the TestoMemEseguite prefix.
                        TextBoxMem.Text = Variabili.TestoMemEseguite + Protocollo.Leggi_Mem(SerialPort1, Timer2)

                        ' While Write_Dati is true, each poll appends one log line, even after a
                        ' failed read. In that case the line carries whatever Peso_Rx and
                        ' PesoTotale still hold.
                        If Variabili.Write_Dati = True Then
                            Try
                                Dim appoggio As String
                                ' Str puts a leading space before a non-negative number, so
                                ' Indice_file 5 gives " 5;". A full line looks like "
                                ' 5;120;80;;;;;;;200;<current date and time>;", with empty fields
                                ' for unused channels and a trailing ";".
                                appoggio = Str(Variabili.Indice_file) + ";"
                                appoggio = appoggio + Variabili.Peso_Rx(0) + ";" + Variabili.Peso_Rx(1) + ";" + Variabili.Peso_Rx(2) + ";" + Variabili.Peso_Rx(3) + ";" + Variabili.Peso_Rx(4) + ";" + Variabili.Peso_Rx(5) + ";" + Variabili.Peso_Rx(6) + ";" + Variabili.Peso_Rx(7) + ";" + PesoTotale.Text + ";" + Now + ";" + vbNewLine
                                ' This call appends, so the log grows by one line per tick.
                                ' SAVE_TO_FILE writes to the same FileSave path but creates the
                                ' file anew, replacing any log lines already there.
                                My.Computer.FileSystem.WriteAllText(Variabili.FileSave, appoggio, True)
                                Variabili.Indice_file = Variabili.Indice_file + 1
                            Catch ex As Exception
                                ' A write failure turns logging off and resets the save button
                                ' caption, so the message appears only once and not on every tick.
                                MsgBox(Variabili.Testo_ErrFile, MsgBoxStyle.Information, "")
                                Variabili.Write_Dati = False
                                SaveButton.Text = Variabili.TestoSave
                                ' FileClose with no argument closes every file opened through the
                                ' VB FileOpen functions.
                                FileClose()
                            End Try
                        End If
                        ' The port is closed after every successful poll, so each tick opens it
                        ' again. Operations run from the other cases find it open or open it
                        ' themselves.
                        SerialPort1.Close() 'chiusura della porta
                        Timer1.Start()
                    Catch ex As Exception
                        ' A port that would not open, or a poll that failed, is closed and the
                        ' next tick tries again.
                        SerialPort1.Close()
                        Timer1.Start()
                    End Try

                ' SET_CANALI sends a channel count, then reads the settings back and refreshes the
                ' form through Init_Valori. A refused count shows no message.
                Case Variabili.SET_CANALI
                    'gestione timer impostazione canali
                    Timer1.Stop()
                    ' The channel count comes from the text box through Val, so "4" gives 4 and ""
                    ' gives 0. A value above 255 raises OverflowException before the port is
                    ' opened.
                    ind_ch = Val(TextChannel.Text)
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()    ' apertura della porta
                    End If
                    If (Protocollo.Imp_canali(SerialPort1, Timer2, ind_ch) = True) Then
                        ' The result of this read-back is not checked: Init_Valori runs and the
                        ' success message appears even if the read-back failed.
                        Protocollo.Leggi_dati_imp(SerialPort1, Timer2)
                        Init_Valori()
                        MsgBox(Variabili.SaveCh_OK, MsgBoxStyle.Information, Variabili.SetChannel)
                    End If
                    ' The flag goes back to LEGGI_PESO on both outcomes, so a failed operation is
                    ' dropped and not retried at the next tick.
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' Imp_AddrIP takes no address arguments. The eight boxes are copied into the
                ' shared AddrIP and Musk fields first, and READ_IP_MASK uses the same fields in
                ' the other direction.
                Case Variabili.SET_IP_MASK
                    Timer1.Stop()

                    Variabili.AddrIP1 = BoxIP1.Text
                    Variabili.AddrIP2 = BoxIP2.Text
                    Variabili.AddrIP3 = BoxIP3.Text
                    Variabili.AddrIP4 = BoxIP4.Text
                    Variabili.Musk1 = BoxMusk1.Text
                    Variabili.Musk2 = BoxMusk2.Text
                    Variabili.Musk3 = BoxMusk3.Text
                    Variabili.Musk4 = BoxMusk4.Text
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()    ' apertura della porta
                    End If
                    ' Success and failure each show their own message under the ImpostaTCP
                    ' caption.
                    If Protocollo.Imp_AddrIP(SerialPort1, Timer2) = True Then
                        MsgBox(Variabili.SalvaTCP, MsgBoxStyle.Information, Variabili.ImpostaTCP)
                    Else
                        MsgBox(Variabili.ErrorSalvaTCP, MsgBoxStyle.Information, Variabili.ImpostaTCP)
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()
                ' The boxes are filled from the shared fields only when Read_AddrIP succeeds. On
                ' failure they keep what the user last typed.
                Case Variabili.READ_IP_MASK
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()    ' apertura della porta
                    End If
                    If Protocollo.Read_AddrIP(SerialPort1, Timer2) = True Then
                        BoxIP1.Text = Variabili.AddrIP1
                        BoxIP2.Text = Variabili.AddrIP2
                        BoxIP3.Text = Variabili.AddrIP3
                        BoxIP4.Text = Variabili.AddrIP4
                        BoxMusk1.Text = Variabili.Musk1
                        BoxMusk2.Text = Variabili.Musk2
                        BoxMusk3.Text = Variabili.Musk3
                        BoxMusk4.Text = Variabili.Musk4
                        MsgBox(Variabili.ReadTCP, MsgBoxStyle.Information, Variabili.LeggiTCP)
                    Else
                        MsgBox(Variabili.ErrorReadTCP, MsgBoxStyle.Information, Variabili.LeggiTCP)
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()


                ' READ_DIMENSIONI maps the input and output sizes read from the device onto the
                ' two area combos.
                Case Variabili.READ_DIMENSIONI
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()    ' apertura della porta
                    End If
                    If Protocollo.Read_Dimens(SerialPort1, Timer2) = True Then

                        ' The size is divided by 32, and 1 is taken off to get a zero-based index,
                        ' so 32 selects index 0 and 64 selects index 1. A size outside the combo's
                        ' range raises ArgumentOutOfRangeException, which the outer handler
                        ' reports.
                        ComboIN_Area.SelectedIndex = Variabili.Input_Dim / 32 - 1
                        ComboOUT_Area.SelectedIndex = Variabili.Output_Dim / 32 - 1

                        MsgBox(Variabili.ReadDim, MsgBoxStyle.Information, Variabili.LeggiDim)
                    Else

                        MsgBox(Variabili.ErrorReadDim, MsgBoxStyle.Information, Variabili.LeggiDim)

                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()


                ' AZZERA_CONTATORE sends one command and shows the result in a message box with no
                ' caption.
                Case Variabili.AZZERA_CONTATORE
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()    ' apertura della porta
                    End If
                    If Protocollo.Azzera(SerialPort1, Timer2) = True Then
                        MsgBox(Variabili.Azzerato, MsgBoxStyle.Information, "")
                    Else
                        MsgBox(Variabili.ErrorAzzerato, MsgBoxStyle.Information, "")
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' SET_RATE sends the selected rate index. Only when the device accepts it are
                ' Output_Rate and OutputRate_Read both set to that index, which keeps them equal.
                Case Variabili.SET_RATE
                    'gestione timer impostazione tasso uscita
                    Timer1.Stop()
                    ' With nothing selected, SelectedIndex is -1 and the Byte conversion raises
                    ' OverflowException before the port is opened.
                    indice_rate = ComboBoxRate.SelectedIndex
                    If SerialPort1.IsOpen = False Then SerialPort1.Open()    ' apertura della porta

                    If (Protocollo.Imp_rate(SerialPort1, Timer2, indice_rate) = True) Then
                        Variabili.Output_Rate = indice_rate
                        Variabili.OutputRate_Read = Variabili.Output_Rate
                        MsgBox(Variabili.SaveOutput, MsgBoxStyle.Information, Variabili.SetOutput)
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' SET_FILTER reads the filter value from the text box through Val, so "8" gives 8
                ' and an empty box gives 0.
                Case Variabili.SET_FILTER
                    Timer1.Stop()
                    indice_filtro = Val(TextBoxFilter.Text)
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open() ' apertura della porta
                    End If

                    If (Protocollo.Imp_filter(SerialPort1, Timer2, indice_filtro) = True) Then
                        ' FiltroDigit and FiltroDigit_Read change only after the device
                        ' accepts the filter. SAVE_TO_FILE writes FiltroDigit to the file, not the
                        ' text box.
                        Variabili.FiltroDigit = indice_filtro
                        Variabili.FiltroDigit_Read = Variabili.FiltroDigit
                        MsgBox(Variabili.SaveFilter, MsgBoxStyle.Information, Variabili.SetFilter)
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' SET_VALDIV sends the selected division index, then reads all settings back.
                Case Variabili.SET_VALDIV
                    'gestione timer impostazione valore div
                    Timer1.Stop()
                    Val_div_index = ComboBoxVD.SelectedIndex
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()    ' apertura della porta
                    End If
                    ' A refused division shows no message. An accepted division whose read-back
                    ' fails shows ErrorRepeat and leaves val_div and val_div_Read as they were.
                    If (Protocollo.Imp_valdiv(SerialPort1, Timer2, Val_div_index) = True) Then
                        If Protocollo.Leggi_dati_imp(SerialPort1, Timer2) = True Then
                            Init_Valori()
                            ' val_div changes only after Init_Valori has run on the values read
                            ' back.
                            Variabili.val_div = Val_div_index
                            Variabili.val_div_Read = Variabili.val_div

                            MsgBox(Variabili.SaveDiv, MsgBoxStyle.Information, Variabili.SetDiv)
                        Else
                            MsgBox(Variabili.ErrorRepeat, MsgBoxStyle.Critical)
                        End If
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()
                ' SAVE_ZERO stores the zero point for the channel in SelectChannel, then recolours
                ' that channel's button on the Config form.
                Case Variabili.SAVE_ZERO
                    'gestione timer salvataggio zero
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()    ' apertura della porta
                    End If
                    ' Only channels 1 to NumCanali are sent. With NumCanali = 4, channel 4 passes
                    ' (4 < 5) while 0 and 5 are skipped. A skipped channel, or a SaveZero that
                    ' fails, shows no message and leaves the button colour unchanged.
                    If Variabili.SelectChannel > 0 And Variabili.SelectChannel < Variabili.NumCanali + 1 Then
                        If Protocollo.SaveZero(SerialPort1, Timer2, Variabili.SelectChannel) = True Then
                            ' The two colour branches exclude each other. color_cliente 0 uses the
                            ' fixed colour (100, 150, 201), and any other value uses the red,
                            ' green and blue values of Colori(2). FromArgb throws
                            ' ArgumentException if any of them is outside 0 to 255.
                            If Variabili.color_cliente = 0 Then
                                Select Case Variabili.SelectChannel
                                    Case 1
                                        Config.ButtonZero1.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 2
                                        Config.ButtonZero2.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 3
                                        Config.ButtonZero3.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 4
                                        Config.ButtonZero4.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 5
                                        Config.ButtonZero5.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 6
                                        Config.ButtonZero6.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 7
                                        Config.ButtonZero7.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 8
                                        Config.ButtonZero8.BackColor = Color.FromArgb(100, 150, 201)
                                End Select
                            End If
                            If Variabili.color_cliente <> 0 Then
                                Select Case Variabili.SelectChannel
                                    Case 1
                                        Config.ButtonZero1.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 2
                                        Config.ButtonZero2.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 3
                                        Config.ButtonZero3.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 4
                                        Config.ButtonZero4.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 5
                                        Config.ButtonZero5.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 6
                                        Config.ButtonZero6.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 7
                                        Config.ButtonZero7.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 8
                                        Config.ButtonZero8.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                End Select
                            End If
                        End If
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' SAVE_SPAN does the same as SAVE_ZERO for the span point, with the same channel
                ' range check and the same colour rule, applied to the ButtonSpan buttons.
                Case Variabili.SAVE_SPAN
                    'gestione timer salvataggio fs
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then SerialPort1.Open()    ' apertura della porta
                    If Variabili.SelectChannel > 0 And Variabili.SelectChannel < Variabili.NumCanali + 1 Then
                        If Protocollo.SaveSpan(SerialPort1, Timer2, Variabili.SelectChannel) = True Then

                            If Variabili.color_cliente = 0 Then
                                Select Case Variabili.SelectChannel
                                    Case 1
                                        Config.ButtonSpan1.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 2
                                        Config.ButtonSpan2.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 3
                                        Config.ButtonSpan3.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 4
                                        Config.ButtonSpan4.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 5
                                        Config.ButtonSpan5.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 6
                                        Config.ButtonSpan6.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 7
                                        Config.ButtonSpan7.BackColor = Color.FromArgb(100, 150, 201)
                                    Case 8
                                        Config.ButtonSpan8.BackColor = Color.FromArgb(100, 150, 201)
                                End Select
                            End If
                            If Variabili.color_cliente <> 0 Then
                                Select Case Variabili.SelectChannel
                                    Case 1
                                        Config.ButtonSpan1.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 2
                                        Config.ButtonSpan2.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 3
                                        Config.ButtonSpan3.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 4
                                        Config.ButtonSpan4.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 5
                                        Config.ButtonSpan5.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 6
                                        Config.ButtonSpan6.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 7
                                        Config.ButtonSpan7.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                    Case 8
                                        Config.ButtonSpan8.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
                                End Select
                            End If
                        End If
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' TARA_ZERO shows no message on either outcome, and the flag returns to LEGGI_PESO
                ' whether TaraZero succeeds or not.
                Case Variabili.TARA_ZERO
                    'gestione timer taratura canali fondo scala e zero
                    Timer1.Stop()
                    ' ComboBoxCh.SelectedIndex is passed as is, while SAVE_ZERO and SAVE_SPAN pass
                    ' SelectChannel in 1..NumCanali.
                    ind_ch = ComboBoxCh.SelectedIndex
                    If SerialPort1.IsOpen = False Then SerialPort1.Open()    ' apertura della porta
                    If (Protocollo.TaraZero(SerialPort1, Timer2, ind_ch) = True) Then
                        Variabili.flag_operazione = Variabili.LEGGI_PESO
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' The full-scale value is passed to TaraSpan as the raw text of TextBoxFS, without
                ' Val, so any parsing happens in TaraSpan.
                Case Variabili.TARA_SPAN
                    'gestione timer taratura canali span
                    Timer1.Stop()
                    ind_ch = ComboBoxCh.SelectedIndex
                    If SerialPort1.IsOpen = False Then SerialPort1.Open()    ' apertura della porta
                    If (Protocollo.TaraSpan(SerialPort1, Timer2, ind_ch, TextBoxFS.Text) = True) Then
                        Variabili.flag_operazione = Variabili.LEGGI_PESO
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' TARA_SHEET runs Taratura_sheet for channels 1 to NumCanali in order and stops at
                ' the first failure, with no message. With NumCanali = 3 and channel 2 failing,
                ' channels 1 and 2 are tried and channel 3 is not.
                Case Variabili.TARA_SHEET

                    Timer1.Stop()

                    ind_ch = 1
                    Do While ind_ch < Variabili.NumCanali + 1
                        If Taratura_sheet(ind_ch) = False Then
                            Exit Do
                        End If
                        ind_ch = ind_ch + 1
                    Loop

                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' The result of TaraDefault is not checked, so this case shows no outcome.
                Case Variabili.TARA_DEFAULT
                    'DEFAULT TARATURA
                    Timer1.Stop()

                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open() ' apertura della porta
                    End If
                    TaraDefault(SerialPort1, Timer2)

                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' DISCONNECT_OPERATION blanks every weight box with eight spaces. It neither stops
                ' Timer1 nor changes the flag, so the blanking repeats on every tick until the
                ' flag is changed elsewhere.
                Case Variabili.DISCONNECT_OPERATION
                    'gestione timer reset
                    Peso1.Text = "        "
                    Peso2.Text = "        "
                    Peso3.Text = "        "
                    Peso4.Text = "        "
                    Peso5.Text = "        "
                    Peso6.Text = "        "
                    Peso7.Text = "        "
                    Peso8.Text = "        "
                    PesoTotale.Text = "        "

                ' SET_PROTOCOLLO sends the protocol held in Protoc.
                Case Variabili.SET_PROTOCOLLO
                    'IMP PROTOCOLLO
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open() ' apertura della porta
                    End If

                    If Protocollo.Imp_Protoc(SerialPort1, Timer2, Variabili.Protoc) = True Then
                        MsgBox(Variabili.SetProtoc_OK, MsgBoxStyle.Information, Variabili.SetProtoc)
                        ' DEVICENET and CANOPEN force BaudCom2 to 1 before Init_combo_BaudRate
                        ' rebuilds the baud list.
                        If Variabili.Protoc = Variabili.DEVICENET Or Variabili.Protoc = Variabili.CANOPEN Then Variabili.BaudCom2 = 1
                        Init_combo_BaudRate()
                    Else
                        ' When the device refuses, Protoc is restored from the value read back, so
                        ' the panel visibility at the next poll matches the device and not the
                        ' rejected choice.
                        If Protocollo.Leggi_dati_imp(SerialPort1, Timer2) = True Then
                            Variabili.Protoc = Variabili.Protoc_Read
                        End If
                    End If
                    ' Config's protocol colours are refreshed on both outcomes, after Protoc has
                    ' its final value.
                    Config.Color_Protocoll()
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' SET_DIMENSIONI sends the shared Input_Dim and Output_Dim. Its success message
                ' reuses the protocol texts, and a failure shows nothing.
                Case Variabili.SET_DIMENSIONI
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open() ' apertura della porta
                    End If
                    If Protocollo.Imp_Dimensioni(SerialPort1, Timer2, Variabili.Input_Dim, Variabili.Output_Dim) = True Then
                        MsgBox(Variabili.SetProtoc_OK, MsgBoxStyle.Information, Variabili.SetProtoc)
                    End If
                    ' This loop only ends when code outside this method sets timeout_com to zero.
                    ' DoEvents keeps processing messages, including timer ticks, while it waits.
                    Timer2.Start()
                    Variabili.timeout_com = 2
                    Do While Variabili.timeout_com <> 0
                        System.Windows.Forms.Application.DoEvents()
                    Loop
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()


                ' The compatibility index comes from ComboBoxCmp's selection and is passed to both
                ' device calls.
                Case Variabili.SET_COMPATIB
                    'IMP COMPATIBILITA
                    Timer1.Stop()
                    indice_compatib = ComboBoxCmp.SelectedIndex
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open() ' apertura della porta
                    End If

                    ' Imp_Asci_485 is sent only after Imp_Compatib succeeds; when both succeed,
                    ' Compatib_Read takes the new index, and a refusal reads it back from the device.
                    If Protocollo.Imp_Compatib(SerialPort1, Timer2, indice_compatib) = True Then
                        If Protocollo.Imp_Asci_485(SerialPort1, Timer2, indice_compatib) = True Then
                            Variabili.Compatib_Read = indice_compatib
                            MsgBox(Variabili.SetCompatib_OK, MsgBoxStyle.Information, Variabili.SetCompatibility)
                        End If
                    Else
                        ' After a refusal the combo shows the value read back from the device. If
                        ' that read-back also fails, the combo keeps the rejected choice.
                        If Protocollo.Leggi_dati_imp(SerialPort1, Timer2) = True Then
                            ComboBoxCmp.SelectedIndex = Variabili.Compatib_Read
                        End If
                    End If
                    Timer2.Start()
                    Variabili.timeout_com = 2
                    ' Same wait as SET_DIMENSIONI, done after both outcomes of the compatibility
                    ' write.
                    Do While Variabili.timeout_com <> 0
                        System.Windows.Forms.Application.DoEvents()
                    Loop
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' SET_BAUD reuses indice_rate for the baud index. On failure the combo goes back
                ' to the shared BaudCom2; on success BaudCom2 is not updated here.
                Case Variabili.SET_BAUD
                    'IMP BAUDRATE
                    Timer1.Stop()
                    indice_rate = ComboBaud.SelectedIndex
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open() ' apertura della porta
                    End If
                    If Protocollo.Imp_Baud(SerialPort1, Timer2, indice_rate) = True Then
                        MsgBox(Variabili.SalvaBaud, MsgBoxStyle.Information, Variabili.ImpostaBaud)
                    Else
                        ComboBaud.SelectedIndex = Variabili.BaudCom2
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' SET_FORMATO follows the same pattern as SET_BAUD. A refusal puts the combo back
                ' to FormatoCom2.
                Case Variabili.SET_FORMATO
                    Timer1.Stop()
                    indice_formato = ComboFormat.SelectedIndex
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open() ' apertura della porta
                    End If
                    If Protocollo.Imp_Formato(SerialPort1, Timer2, indice_formato) = True Then
                        ' The success message reuses the SalvaBaud text, with the ImpostaFormato
                        ' caption.
                        MsgBox(Variabili.SalvaBaud, MsgBoxStyle.Information, Variabili.ImpostaFormato)
                    Else
                        ComboFormat.SelectedIndex = Variabili.FormatoCom2
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' SET_ADDRESS copies the text box into Indirizzo before sending, so Indirizzo
                ' holds the new text even if the device refuses it. Only Indirizzo_Read follows
                ' the device.
                Case Variabili.SET_ADDRESS
                    'IMP ADDRESS
                    Timer1.Stop()
                    Variabili.Indirizzo = TextBoxAddr.Text
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open() ' apertura della porta
                    End If
                    If Protocollo.Imp_Addr(SerialPort1, Timer2, Variabili.Indirizzo) = True Then
                        Variabili.Indirizzo_Read = Variabili.Indirizzo
                        MsgBox(Variabili.SaveAddr, MsgBoxStyle.Information, Variabili.SetAddr)
                    Else
                        ' On refusal the text box goes back to the last accepted address.
                        TextBoxAddr.Text = Variabili.Indirizzo_Read
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' LOAD_CONFIGURATION reads FileOpen twice with semicolon-separated fields. The
                ' first pass only applies the division index from row 10, so the division is sent
                ' before the channel count and calibration rows of the second pass, and row 10 is
                ' then sent again in its place.
                Case Variabili.LOAD_CONFIGURATION
                    Timer1.Stop()

                    Dim currentRow As String() 'Declarations
                    ' Numero_Righe is shared and is reset to 0 before each pass, so row numbers
                    ' count from 1 in both passes.
                    Variabili.Numero_Righe = 0

                    'Loop through all fields in the file.  
                    'If any lines are corrupt, report an error and continue parsing.
                    Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(Variabili.FileOpen)
                        MyReader.TextFieldType = FileIO.FieldType.Delimited
                        MyReader.SetDelimiters(";")
                        Do While Not MyReader.EndOfData
                            ' The counter goes up before ReadFields, so a malformed line still
                            ' uses up its number and later rows keep their positions. Blank lines,
                            ' which TextFieldParser skips, are not counted at all.
                            Variabili.Numero_Righe = Variabili.Numero_Righe + 1
                            Try
                                currentRow = MyReader.ReadFields()
                                ' A row-10 division that the device refuses is skipped without a
                                ' message, and the first pass goes on to the end of the file.
                                If (Variabili.Numero_Righe = 10) Then
                                    Val_div_index = Val(currentRow(0))
                                    If SerialPort1.IsOpen = False Then
                                        SerialPort1.Open()    ' apertura della porta
                                    End If
                                    If (Protocollo.Imp_valdiv(SerialPort1, Timer2, Val_div_index) = True) Then
                                        If Protocollo.Leggi_dati_imp(SerialPort1, Timer2) = True Then
                                            Init_Valori()
                                            Variabili.val_div = Val_div_index
                                            Variabili.val_div_Read = Variabili.val_div

                                        Else
                                            MsgBox(Variabili.Not_SetDiv, MsgBoxStyle.Critical, Variabili.Testo_Load)
                                            ' Exit Select leaves the whole Select Case on
                                            ' flag_operazione. The second pass never runs, so no
                                            ' channel count, calibration, rate or filter row
                                            ' from the file is sent; polling starts again.
                                            Variabili.flag_operazione = Variabili.LEGGI_PESO
                                            Timer1.Start()
                                            ' Leaving through Exit Select still disposes MyReader,
                                            ' because the jump leaves the Using block.
                                            Exit Select
                                        End If
                                    End If
                                End If
                            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                                ' After a malformed line is reported, parsing carries on, and that
                                ' row's settings are not applied.
                                MsgBox(Variabili.ErrLine_1 + ex.Message + Variabili.ErrLine_2)
                            End Try
                        Loop
                    End Using

                    Variabili.Numero_Righe = 0

                    ' Second pass over the same file. Rows follow the layout written by
                    ' SAVE_TO_FILE: row 1 channel count, rows 2-9 capacity;mV FS;zero for channels 1-8,
                    ' row 10 division index, row 11 rate index, row 12 filter. Rows past 12
                    ' are read and ignored.
                    Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(Variabili.FileOpen)
                        MyReader.TextFieldType = FileIO.FieldType.Delimited
                        MyReader.SetDelimiters(";")
                        Do While Not MyReader.EndOfData
                            Variabili.Numero_Righe = Variabili.Numero_Righe + 1
                            Try
                                currentRow = MyReader.ReadFields()
                                Select Case Variabili.Numero_Righe
                                    Case 1
                                        ' Only the last character of the first field is used, so
                                        ' "4" gives 4 and "8" gives 8. An empty field makes Mid$
                                        ' start at 0, which raises ArgumentException. That is not
                                        ' a MalformedLineException, so it ends the load in the
                                        ' outer handler with the rest of the file unapplied.
                                        ind_ch = Val(Mid$(currentRow(0), Len(currentRow(0))))
                                        If SerialPort1.IsOpen = False Then
                                            SerialPort1.Open() ' apertura della porta
                                        End If
                                        If (Protocollo.Imp_canali(SerialPort1, Timer2, ind_ch) = True) Then
                                            Protocollo.Leggi_dati_imp(SerialPort1, Timer2)
                                            Init_Valori()
                                        Else
                                            MsgBox(Variabili.Not_SaveCh, MsgBoxStyle.Critical, Variabili.Testo_Load)
                                        End If

                                    Case 2

                                        ' Rows 2-9 must have at least three fields. The file
                                        ' written by SAVE_TO_FILE has four, because the trailing
                                        ' ";" leaves an empty last field. The text boxes are
                                        ' filled before Taratura_sheet is called, which
                                        ' receives only the channel number.
                                        TextCapac1.Text = currentRow(0)
                                        TextmVFS1.Text = currentRow(1)
                                        TextZero1.Text = currentRow(2)

                                        ' Channel 1 is calibrated whatever NumCanali is, as long
                                        ' as capacity and mV full scale are both above zero. Val
                                        ' of an empty or non-numeric field is 0, which skips the
                                        ' channel. The zero field may be 0.
                                        If (Val(TextCapac1.Text) > 0 And Val(TextmVFS1.Text) > 0) Then
                                            If Taratura_sheet(1) = False Then
                                                If Variabili.Lingua = Variabili.POLACCO Then
                                                    ' When Lingua is POLACCO the same failure is
                                                    ' reported in Polish; any other language gets the
                                                    ' English text.
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  1", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 1 can not be saved", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                End If
                                            End If
                                        End If

                                    Case 3
                                        TextCapac2.Text = currentRow(0)
                                        TextmVFS2.Text = currentRow(1)
                                        TextZero2.Text = currentRow(2)
                                        ' Channels 2 to 8 also need NumCanali, as it stands after
                                        ' the read-back following row 1, to include them. Their
                                        ' text boxes are still filled from the file even when the
                                        ' channel is skipped.
                                        If (Variabili.NumCanali > 1 And Val(TextCapac2.Text) > 0 And Val(TextmVFS2.Text) > 0) Then
                                            If Taratura_sheet(2) = False Then
                                                If Variabili.Lingua = Variabili.POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  2", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 2 can not be saved", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                End If
                                            End If
                                        End If

                                    Case 4
                                        TextCapac3.Text = currentRow(0)
                                        TextmVFS3.Text = currentRow(1)
                                        TextZero3.Text = currentRow(2)
                                        If (Variabili.NumCanali > 2 And Val(TextCapac3.Text) > 0 And Val(TextmVFS3.Text) > 0) Then
                                            If Taratura_sheet(3) = False Then
                                                If Variabili.Lingua = Variabili.POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  3", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 3 can not be saved", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                End If
                                            End If
                                        End If

                                    Case 5
                                        TextCapac4.Text = currentRow(0)
                                        TextmVFS4.Text = currentRow(1)
                                        TextZero4.Text = currentRow(2)
                                        If (Variabili.NumCanali > 3 And Val(TextCapac4.Text) > 0 And Val(TextmVFS4.Text) > 0) Then
                                            If Taratura_sheet(4) = False Then
                                                If Variabili.Lingua = Variabili.POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  4", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 4 can not be saved", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                End If
                                            End If
                                        End If

                                    Case 6
                                        TextCapac5.Text = currentRow(0)
                                        TextmVFS5.Text = currentRow(1)
                                        TextZero5.Text = currentRow(2)
                                        If (Variabili.NumCanali > 4 And Val(TextCapac5.Text) > 0 And Val(TextmVFS5.Text) > 0) Then
                                            If Taratura_sheet(5) = False Then
                                                If Variabili.Lingua = Variabili.POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  5", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 5 can not be saved", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                End If
                                            End If
                                        End If

                                    Case 7
                                        TextCapac6.Text = currentRow(0)
                                        TextmVFS6.Text = currentRow(1)
                                        TextZero6.Text = currentRow(2)
                                        If (Variabili.NumCanali > 5 And Val(TextCapac6.Text) > 0 And Val(TextmVFS6.Text) > 0) Then
                                            If Taratura_sheet(6) = False Then
                                                If Variabili.Lingua = Variabili.POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  6", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 6 can not be saved", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                End If
                                            End If
                                        End If

                                    Case 8
                                        TextCapac7.Text = currentRow(0)
                                        TextmVFS7.Text = currentRow(1)
                                        TextZero7.Text = currentRow(2)
                                        If (Variabili.NumCanali > 6 And Val(TextCapac7.Text) > 0 And Val(TextmVFS7.Text) > 0) Then
                                            If Taratura_sheet(7) = False Then
                                                If Variabili.Lingua = Variabili.POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  7", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 7 can not be saved", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                End If
                                            End If
                                        End If

                                    Case 9
                                        TextCapac8.Text = currentRow(0)
                                        TextmVFS8.Text = currentRow(1)
                                        TextZero8.Text = currentRow(2)
                                        If (Variabili.NumCanali > 7 And Val(TextCapac8.Text) > 0 And Val(TextmVFS8.Text) > 0) Then
                                            If Taratura_sheet(8) = False Then
                                                If Variabili.Lingua = Variabili.POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  8", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 8 can not be saved", MsgBoxStyle.Critical, Variabili.Testo_Load)
                                                End If
                                            End If
                                        End If

                                    Case 10
                                        ' In the second pass a refused division is skipped without
                                        ' a message. A failed read-back shows Not_SetDiv but does
                                        ' not stop the load, unlike in the first pass.
                                        Val_div_index = Val(currentRow(0))
                                        If SerialPort1.IsOpen = False Then
                                            SerialPort1.Open() ' apertura della porta
                                        End If
                                        If (Protocollo.Imp_valdiv(SerialPort1, Timer2, Val_div_index) = True) Then
                                            If Protocollo.Leggi_dati_imp(SerialPort1, Timer2) = True Then
                                                Init_Valori()
                                                Variabili.val_div = Val_div_index
                                                Variabili.val_div_Read = Variabili.val_div
                                            Else
                                                MsgBox(Variabili.Not_SetDiv, MsgBoxStyle.Critical, Variabili.Testo_Load)
                                            End If
                                        End If
                                    Case 11
                                        ' The rate index is also taken from the last character of
                                        ' the field. A saved "-1" reads back as 1, while "3" stays
                                        ' 3.
                                        indice_rate = Val(Mid$(currentRow(0), Len(currentRow(0))))
                                        If SerialPort1.IsOpen = False Then
                                            SerialPort1.Open() ' apertura della porta
                                        End If
                                        If (Protocollo.Imp_rate(SerialPort1, Timer2, indice_rate) = True) Then
                                            Variabili.Output_Rate = indice_rate
                                            Variabili.OutputRate_Read = Variabili.Output_Rate
                                        Else
                                            MsgBox(Variabili.Not_Output, MsgBoxStyle.Critical, Variabili.Testo_Load)
                                        End If

                                    Case 12
                                        ' The filter uses the same last-character rule, so a saved
                                        ' filter of 12 is sent as 2. On success only Init_Valori
                                        ' runs; FiltroDigit and FiltroDigit_Read are not updated
                                        ' here, unlike in SET_FILTER.
                                        indice_filtro = Val(Mid$(currentRow(0), Len(currentRow(0))))
                                        If SerialPort1.IsOpen = False Then
                                            SerialPort1.Open() ' apertura della porta
                                        End If
                                        If (Protocollo.Imp_filter(SerialPort1, Timer2, indice_filtro) = True) Then
                                            If Protocollo.Leggi_dati_imp(SerialPort1, Timer2) = True Then
                                                Init_Valori()
                                            Else
                                                MsgBox(Variabili.Not_SaveFilter, MsgBoxStyle.Critical, Variabili.Testo_Load)
                                            End If
                                        Else
                                            MsgBox(Variabili.Not_SaveFilter, MsgBoxStyle.Critical, Variabili.Testo_Load)
                                        End If
                                End Select

                            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                                ' A malformed line in the second pass is reported in the same way
                                ' and skipped, so its channel or setting keeps its current value.
                                MsgBox(Variabili.ErrLine_1 + ex.Message + Variabili.ErrLine_2)
                            End Try
                        Loop
                    End Using
                    ' The flag is reset only when both passes finish. An exception in any row
                    ' leaves the reset and the Timer1 restart to the outer handler.
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()
                ' SAVE_TO_FILE writes exactly twelve lines from the current form state without
                ' talking to the device. All eight calibration rows are written whatever NumCanali
                ' is.
                Case Variabili.SAVE_TO_FILE
                    Timer1.Stop()

                    ' A new StreamWriter replaces any existing file at FileSave. This is the
                    ' same path the reading log in LEGGI_PESO appends to.
                    Variabili.DataFile = New StreamWriter(Variabili.FileSave)
                    Dim app As String
                    ' The channel text box is written as typed; the load uses only its last
                    ' character.
                    app = TextChannel.Text
                    Variabili.DataFile.WriteLine(app)
                    ' Each calibration row ends with ";", which gives the file the empty fourth
                    ' field that the load tolerates.
                    app = TextCapac1.Text + ";" + TextmVFS1.Text + ";" + TextZero1.Text + ";"
                    Variabili.DataFile.WriteLine(app)
                    app = TextCapac2.Text + ";" + TextmVFS2.Text + ";" + TextZero2.Text + ";"
                    Variabili.DataFile.WriteLine(app)
                    app = TextCapac3.Text + ";" + TextmVFS3.Text + ";" + TextZero3.Text + ";"
                    Variabili.DataFile.WriteLine(app)
                    app = TextCapac4.Text + ";" + TextmVFS4.Text + ";" + TextZero4.Text + ";"
                    Variabili.DataFile.WriteLine(app)
                    app = TextCapac5.Text + ";" + TextmVFS5.Text + ";" + TextZero5.Text + ";"
                    Variabili.DataFile.WriteLine(app)
                    app = TextCapac6.Text + ";" + TextmVFS6.Text + ";" + TextZero6.Text + ";"
                    Variabili.DataFile.WriteLine(app)
                    app = TextCapac7.Text + ";" + TextmVFS7.Text + ";" + TextZero7.Text + ";"
                    Variabili.DataFile.WriteLine(app)
                    app = TextCapac8.Text + ";" + TextmVFS8.Text + ";" + TextZero8.Text + ";"
                    Variabili.DataFile.WriteLine(app)
                    ' The division and rate are stored as combo indexes, which the load in
                    ' LOAD_CONFIGURATION sends back to the device unchanged.
                    app = ComboBoxVD.SelectedIndex
                    Variabili.DataFile.WriteLine(app)
                    app = ComboBoxRate.SelectedIndex
                    Variabili.DataFile.WriteLine(app)
                    ' The filter comes from the shared FiltroDigit and not from TextBoxFilter, so
                    ' an unsent change in the text box is not saved.
                    app = Variabili.FiltroDigit
                    Variabili.DataFile.WriteLine(app)
                    ' Closing the writer flushes the twelve lines. If an earlier line throws, the
                    ' outer handler runs and this Close is never reached.
                    Variabili.DataFile.Close()
                    MsgBox(Variabili.File_Saved, MsgBoxStyle.Information, Variabili.Save_toFile)

                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' ENTER_BOOT switches the device to programming mode and then hands control to
                ' another window.
                Case Variabili.ENTER_BOOT
                    'gestione passaggio a modo programmazione
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then SerialPort1.Open()   ' apertura della porta
                    ' If Go_Boot fails, polling resumes with no message.
                    If Protocollo.Go_Boot(SerialPort1, Timer2) = True Then
                        ' NO_OPERATION makes any further tick a no-op while the port closes and the
                        ' form hands over to the next window.
                        Variabili.flag_operazione = Variabili.NO_OPERATION
                        System.Windows.Forms.Application.DoEvents()
                        If SerialPort1.IsOpen = True Then
                            SerialPort1.Close()
                        End If
                        Timer1.Stop()
                        Timer2.Stop()
                        ' Programs numbered above 35000 start programmer.exe from the application
                        ' folder and return to SelectCom. The others open the Program form.
                        If Variabili.Num_Programma > 35000 Then
                            DisconnectButton.Text = Variabili.TestoConnetti
                            ' The sleep blocks the form's thread for three seconds before the
                            ' external program starts. If programmer.exe is not there,
                            ' Process.Start throws and the outer handler puts the flag back to
                            ' LEGGI_PESO, so polling starts again.
                            Thread.Sleep(3000)
                            System.Diagnostics.Process.Start(Application.StartupPath & "\programmer.exe")
                            System.Windows.Forms.Application.DoEvents()
                            SelectCom.Show()
                            SelectCom.Focus()
                            Me.Close()
                        Else
                            Program.Show()
                            Program.Focus()
                            Me.Close()
                        End If

                    Else
                        Variabili.flag_operazione = Variabili.LEGGI_PESO
                        Timer1.Start()
                    End If
                ' EXIT_AND_SAVE saves the settings on the device before leaving for SelectCom. If
                ' Save_Dati fails, polling resumes with no message.
                Case Variabili.EXIT_AND_SAVE
                    'gestione salvataggio e uscita
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then SerialPort1.Open()    ' apertura della porta
                    If Protocollo.Save_Dati(SerialPort1, Timer2) = True Then
                        ' Same hand-over as ENTER_BOOT, but after Save_Dati, with a wait cursor
                        ' and a pause until timeout_com counts down from 5, before SelectCom
                        ' is shown.
                        Variabili.flag_operazione = Variabili.NO_OPERATION
                        System.Windows.Forms.Application.DoEvents()
                        SerialPort1.Close()
                        Timer1.Stop()
                        Timer2.Start()
                        Variabili.timeout_com = 5
                        ' The wait cursor stays until Me.Close, because nothing sets it back on
                        ' this path.
                        Me.Cursor = Cursors.WaitCursor
                        Do While Variabili.timeout_com <> 0
                            System.Windows.Forms.Application.DoEvents()
                        Loop
                        Timer2.Stop()
                        SelectCom.Show()
                        SelectCom.Focus()
                        Me.Close()
                    Else
                        Variabili.flag_operazione = Variabili.LEGGI_PESO
                        Timer1.Start()
                    End If

                ' SAVE_AND_END locks the editing controls and hides their buttons only when
                ' Save_Dati succeeds. A failed save leaves the panel editable and shows no
                ' message.
                Case Variabili.SAVE_AND_END
                    'gestione save config
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()    ' apertura della porta
                    End If
                    'esecuzione salvataggio
                    If Protocollo.Save_Dati(SerialPort1, Timer2) = True Then
                        TextChannel.Modified = False
                        TextChannel.ReadOnly = True
                        SetChButton.Visible = False
                        ComboBoxRate.Enabled = False
                        RateButton.Visible = False
                        TextBoxFilter.Modified = False
                        TextBoxFilter.ReadOnly = True
                        FilterButton.Visible = False
                        ComboBoxVD.Enabled = False
                        ValDivButton.Visible = False

                        TabTaratura.Visible = False
                        ZeroFSButt.Visible = False
                        EnableButton.Text = Variabili.TestoEnablePanel
                        ' Init_Valori runs after the lock so that the displayed values reflect the
                        ' state just saved.
                        Init_Valori()
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' SAVE_ZERO_SPAN runs Set_Baud_Layer only after a successful Save_Dati.
                Case Variabili.SAVE_ZERO_SPAN
                    'SALVATAGGIO BAUDRATE
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()    ' apertura della porta
                    End If
                    'esecuzione salvataggio

                    If Protocollo.Save_Dati(SerialPort1, Timer2) = True Then
                        Set_Baud_Layer()
                    End If
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Timer1.Start()

                ' EXIT_WITHOUT_SAVE sends nothing to the device. It leaves the flag unchanged,
                ' closes the port if it is open, stops both timers and returns to SelectCom.
                Case Variabili.EXIT_WITHOUT_SAVE
                    'gestione pulsante di disconnessione
                    System.Windows.Forms.Application.DoEvents()
                    If SerialPort1.IsOpen = True Then
                        SerialPort1.Close()
                    End If
                    Timer1.Stop()
                    Timer2.Stop()
                    SelectCom.Show()
                    SelectCom.Focus()
                    Me.Close()
                ' Ticks with these values do nothing. While flag_operazione is NO_OPERATION, after a
                ' hand-over to programming or boot mode, the form stays idle.
                Case Variabili.SET_PARAMETRI
                ' The numeric literals 17 and 26 are matched directly and, like the named cases
                ' around them, do nothing on a tick.
                Case 17
                Case 26
                Case Variabili.NO_OPERATION
            End Select
        Catch ex As Exception
            ' Any exception that escapes a case is shown, its operation is dropped and Timer1
            ' restarts, so polling goes on.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ' An operation that throws after opening the port can leave it open. The next
            ' LEGGI_PESO tick finds it open, skips Open, and closes it once the reading is done.
            Variabili.flag_operazione = Variabili.LEGGI_PESO
            Timer1.Start()
        End Try

    End Sub

End Class
