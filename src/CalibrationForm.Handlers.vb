' Handles the events of a multi-channel weighing calibration window that talks to a device over a
' serial port. Most buttons only store a request code in the shared Variabili.flag_operazione and
' return. Because that is a single value, a later click replaces any request not yet acted on.
' Taratura_sheet and TaraDefault talk to the device directly. They wait on Variabili.timeout_com,
' a countdown that only Timer2_Tick lowers, so their waits end on time only while Timer2 is
' ticking. Init_Valori copies the values last read from the device into the working settings and
' the controls, and it runs again each time the configuration panel is closed.
Partial Public Class CalibrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calibrates one channel (1 to 8) from its capacity, full-scale and zero text boxes: it sends
    ''' a zero step and then, only if that succeeded, a span step. It returns True only when both
    ''' device steps report success. A channel outside 1 to 8, a capacity or full-scale of 0, a
    ''' failed step or any exception all leave the result False.
    ''' </summary>
    Public Function Taratura_sheet(ByVal Canale As Object) As Boolean
        Dim SpanPoint As Double
        Dim Zero As Double
        Dim Capac As Double

        Taratura_sheet = False

        Try
            ' Val reads the leading number of the text and gives 0 when the text does not start
            ' with one, so an empty box counts as 0.
            Select Case Canale
                Case 1
                    Capac = Val(Me.TextCapac1.Text)
                    SpanPoint = Val(Me.TextmVFS1.Text)
                    Zero = Val(Me.TextZero1.Text)

                Case 2
                    Capac = Val(Me.TextCapac2.Text)
                    SpanPoint = Val(Me.TextmVFS2.Text)
                    Zero = Val(Me.TextZero2.Text)

                Case 3
                    Capac = Val(Me.TextCapac3.Text)
                    SpanPoint = Val(Me.TextmVFS3.Text)
                    Zero = Val(Me.TextZero3.Text)
                Case 4
                    Capac = Val(Me.TextCapac4.Text)
                    SpanPoint = Val(Me.TextmVFS4.Text)
                    Zero = Val(Me.TextZero4.Text)
                Case 5
                    Capac = Val(Me.TextCapac5.Text)
                    SpanPoint = Val(Me.TextmVFS5.Text)
                    Zero = Val(Me.TextZero5.Text)
                Case 6
                    Capac = Val(Me.TextCapac6.Text)
                    SpanPoint = Val(Me.TextmVFS6.Text)
                    Zero = Val(Me.TextZero6.Text)
                Case 7
                    Capac = Val(Me.TextCapac7.Text)
                    SpanPoint = Val(Me.TextmVFS7.Text)
                    Zero = Val(Me.TextZero7.Text)
                Case 8
                    Capac = Val(Me.TextCapac8.Text)
                    SpanPoint = Val(Me.TextmVFS8.Text)
                    Zero = Val(Me.TextZero8.Text)
            End Select
            ' Capacity and full-scale must both be non-zero, otherwise nothing is sent. A zero
            ' value of 0 is accepted.
            If (Capac <> 0) And (SpanPoint <> 0) Then
                If SerialPort1.IsOpen = False Then SerialPort1.Open()
                ' The zero step must succeed first; on failure the span step is never sent.
                If Protocollo.Taratura_Sheet_Zero(SerialPort1, Me.Timer2, Canale, Zero) = False Then
                    Taratura_sheet = False
                    Exit Function
                Else 'zero eseguito con successo
                    ' Divides the full-scale value by ten until it is at most 10, with at most 8
                    ' divisions; setting Moved to 8 ends the loop after the current pass. For
                    ' example, 2500 becomes 250, then 25, then 2.5, and 20 becomes 2. A value of
                    ' exactly 10 is kept as it is.
                    Dim Moved As Integer = 1
                    For Moved = 1 To 8 Step 1
                        If SpanPoint > 10 Then
                            SpanPoint = SpanPoint / 10
                        Else
                            Moved = 8
                        End If
                    Next
                    ' The normalized value is scaled by 1,000,000, so 2.5 is sent as 2,500,000.
                    ' The result also stays in the shared Variabili.MilliV.
                    Variabili.MilliV = SpanPoint * 1000000
                    ' Only a successful span step turns the result to True.
                    If Protocollo.Taratura_Sheet_Span(SerialPort1, Me.Timer2, Canale, Variabili.MilliV, Capac) = True Then
                        Taratura_sheet = True
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Sends the O1 command and retries until the reply carries ACK, returning True at that point.
    ''' Num_Letture counts failed attempts, whether the reply was wrong, timed out or the port was
    ''' closed. Once the count exceeds 5 (at most seven attempts), the method shows the matching
    ''' error, puts flag_operazione back to LEGGI_PESO and returns False. The loop has no other
    ''' exit.
    ''' </summary>
    Public Function TaraDefault(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Dim Send As String
        Dim Rispo As String
        Dim ParteA As Char
        Dim Num_Letture As Byte
        '*****Parte 1******
        Num_Letture = 0
        Do
            Rispo = ""
            Send = ""
            If PortSerial.IsOpen = True Then 'verifica se la porta COM è aperta
                ' The command is framed with STX (0x02) before and EOT (0x04) after. The reply is
                ' read up to its own EOT.
                Send = Chr(&H2) + "O1" + Chr(&H4)
                PortSerial.Write(Send)
                ' Five ticks of 100 ms allow about half a second for a reply, as long as Tempo is
                ' Timer2, whose tick handler lowers this countdown.
                Variabili.timeout_com = 5
                Tempo.Interval = 100
                Tempo.Start()

                Try
                    ' A non-zero countdown counts as True here. Application.DoEvents keeps the
                    ' message loop running so timer ticks can lower the countdown; without it this
                    ' wait could never time out.
                    While PortSerial.BytesToRead = 0 And Variabili.timeout_com
                        Application.DoEvents() 'aspetta risposta seriale
                    End While
                    ' Reads one byte at a time, turning each into a character with Chr, until EOT
                    ' arrives or the countdown reaches zero.
                    Do
                        If PortSerial.BytesToRead Then
                            ParteA = Chr(PortSerial.ReadByte())
                            Rispo = Rispo & ParteA
                        End If
                        Application.DoEvents()
                    Loop While (ParteA <> Chr(&H4)) And Variabili.timeout_com
                Catch ex As Exception
                End Try
                ' A countdown still above zero means the reply was complete before the timeout.
                ' Mid is 1-based, so the check looks at the character right after the first one,
                ' which must be ACK (0x06).
                If Variabili.timeout_com <> 0 Then
                    If Mid(Rispo, 2, 1) = Chr(&H6) Then
                        Return True 'stringa ricevuta
                    Else
                        If Num_Letture > 5 Then
                            MsgBox(Variabili.ErrorAzzerato, MsgBoxStyle.Critical, "")
                            Variabili.flag_operazione = Variabili.LEGGI_PESO
                            Return False
                        Else
                            ' After a reply without ACK, it waits for a further five-tick
                            ' countdown before sending again.
                            Variabili.timeout_com = 5
                            Do While Variabili.timeout_com <> 0
                                Application.DoEvents()
                            Loop
                            Num_Letture += 1
                        End If
                    End If
                Else
                    ' A timeout counts as a failed attempt, and the command is sent again at once.
                    If Num_Letture > 5 Then
                        MsgBox(Variabili.Testo_ErrCom, MsgBoxStyle.Critical)
                        Variabili.flag_operazione = Variabili.LEGGI_PESO
                        Return False
                    Else
                        Num_Letture += 1
                    End If
                End If
            Else
                ' With the port closed, nothing is sent. Each such pass counts as an attempt and
                ' tries to open the port for the next pass.
                If Num_Letture > 5 Then
                    MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)
                    Variabili.flag_operazione = Variabili.LEGGI_PESO
                    Return False
                Else
                    Num_Letture += 1
                    If PortSerial.IsOpen = False Then PortSerial.Open()
                End If
            End If
        Loop

    End Function

    Private Sub DisconnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisconnectButton.Click
        ' The button text also serves as the connection state, and comparing it with
        ' TestoDisconetti decides which way to switch.
        If Me.DisconnectButton.Text = Variabili.TestoDisconetti Then
            Me.DisconnectButton.Text = Variabili.TestoConnetti
            ' DISCONNECT_OPERATION asks for disconnection. Reconnecting clears the request and
            ' restarts the Timer1 polling.
            Variabili.flag_operazione = Variabili.DISCONNECT_OPERATION
        Else
            Me.DisconnectButton.Text = Variabili.TestoDisconetti
            Variabili.flag_operazione = Variabili.LEGGI_PESO
            Me.Timer1.Start()
        End If
    End Sub

    Private Sub EscButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EscButton.Click
        ' Requests leaving without saving. Like the other request buttons, it only sets
        ' flag_operazione.
        Variabili.flag_operazione = Variabili.EXIT_WITHOUT_SAVE
    End Sub

    ''' <summary>
    ''' Turns CSV logging on and off; Variabili.Write_Dati holds the state and the button text
    ''' follows it. Starting creates the chosen file, writes the header, closes the file again and
    ''' restarts the row index at 1. This handler writes no data rows.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim Intestazione As String
        Try
            If Not Variabili.Write_Dati Then
                SaveFile.Filter = "File csv|*.csv"
                SaveFile.SupportMultiDottedExtensions = False
                SaveFile.FileName = ""
                SaveFile.Title = "Save file"

                SaveFile.ShowDialog()
                Variabili.FileSave = SaveFile.FileName
                ' A cancelled dialog leaves FileName empty, which VB compares as equal to Nothing,
                ' so logging stays off and no file is created.
                If Variabili.FileSave = Nothing Then Exit Sub
                ' A StreamWriter opened on a path alone overwrites an existing file, so an earlier
                ' log with the same name is replaced.
                Variabili.DataFile = New System.IO.StreamWriter(Variabili.FileSave)
                If Variabili.Lingua = Variabili.INGLESE Then
                    Intestazione = "Index;Channel 1;Channel 2;Channel 3;Channel 4;Channel 5;Channel 6;Channel 7;Channel 8;Total;Date & Time"
                Else
                    Intestazione = "Indeks;Kanał 1;Kanał 2;Kanał 3;Kanał 4;Kanał 5;Kanał 6;Kanał 7;Kanał 8;Suma;Data & czas"
                End If
                ' WriteLine adds its own line end, so the extra vbCrLf leaves an empty line after
                ' the header.
                Intestazione = Intestazione + vbCrLf
                Variabili.DataFile.WriteLine(Intestazione)
                Variabili.DataFile.Close()
                Variabili.Write_Dati = True
                Me.SaveButton.Text = Variabili.TestoStop
                Variabili.Indice_file = 1
            Else
                Variabili.Write_Dati = False
                Me.SaveButton.Text = Variabili.TestoSave
                ' FileClose with no arguments closes every file opened through the VB FileOpen
                ' functions. The header writer was already closed when logging started.
                FileClose()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetChButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetChButton.Click
        Variabili.flag_operazione = Variabili.SET_CANALI
    End Sub

    ''' <summary>
    ''' The visibility of SetChButton tells whether the panel is open. Hidden means closed, so a
    ''' click opens the panel and makes the setting controls editable. Visible means open, so a
    ''' click locks them again and reloads the device values through Init_Valori, discarding edits
    ''' that were never applied.
    ''' </summary>
    Private Sub EnableButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableButton.Click
        ' Any failing statement is skipped. A missing or unreadable Ixreren.txt therefore just
        ' leaves ZeroFSButt hidden.
        On Error Resume Next
        If Me.SetChButton.Visible = False Then
            Me.TextChannel.Modified = True
            Me.TextChannel.ReadOnly = False
            Me.SetChButton.Visible = True
            Me.ComboBoxRate.Enabled = True
            Me.RateButton.Visible = True
            Me.TextBoxFilter.Modified = True
            Me.TextBoxFilter.ReadOnly = False
            Me.FilterButton.Visible = True
            Me.ComboBoxVD.Enabled = True
            Me.ValDivButton.Visible = True
            ' Index 8 stands for all channels, which matches the label set just below.
            Me.ComboBoxCh.SelectedIndex = 8
            If Variabili.Lingua = Variabili.INGLESE Then
                Me.NumOfChan.Text = "Number of Channel: " + Str(Variabili.NumCanali)
                Me.LabelChan.Text = "Channel: All"
            Else
                Me.NumOfChan.Text = "Liczba kanałów:    "
                Me.LabelChan.Text = "Kanał:  "


            End If
            Me.TabTaratura.Visible = True

            Me.EnableButton.Text = Variabili.TestoDisablePanel

            'visualizzazione button azzeramento con FS
            Dim NOMEFILE As String
            Dim Stringadaleggere As String
            ' ZeroFSButt appears only when Ixreren.txt exists in the program folder and the first
            ' field of its first line, split on ';', equals the fixed text 14556. Any other
            ' content leaves the button hidden.
            NOMEFILE = Application.StartupPath
            NOMEFILE += "\Ixreren.txt"
            Using filemioperta As New Microsoft.VisualBasic.FileIO.TextFieldParser(NOMEFILE)
                filemioperta.TextFieldType = FileIO.FieldType.Delimited
                filemioperta.SetDelimiters(";")
                If Not filemioperta.EndOfData Then
                    Stringadaleggere = filemioperta.ReadFields()(0)
                    If Stringadaleggere = "14556" Then
                        Me.ZeroFSButt.Visible = True
                    End If
                End If
            End Using
        Else
            Me.TextChannel.Modified = False
            Me.TextChannel.ReadOnly = True
            Me.SetChButton.Visible = False
            Me.ComboBoxRate.Enabled = False
            Me.RateButton.Visible = False
            Me.TextBoxFilter.Modified = False
            Me.TextBoxFilter.ReadOnly = True
            Me.FilterButton.Visible = False
            Me.ComboBoxVD.Enabled = False
            Me.ValDivButton.Visible = False
            Me.TabTaratura.Visible = False
            ' Closing the panel always hides ZeroFSButt, so the file check runs again each time
            ' the panel is opened.
            Me.ZeroFSButt.Visible = False
            Me.EnableButton.Text = Variabili.TestoEnablePanel
            Init_Valori()
        End If
    End Sub

    ''' <summary>
    ''' Resets the working settings to the values last read from the device (the *_Read fields) and
    ''' shows them, so anything typed but not applied is lost. It also sets which channel rows are
    ''' visible according to NumCanali. An exception silently skips all remaining steps, leaving
    ''' later controls as they were.
    ''' </summary>
    Public Sub Init_Valori()
        Try
            'inizializza tutti i valori
            Init_combo_ADC_Filter()


            Variabili.NumCanali = Variabili.numCanali_Read
            Variabili.Output_Rate = Variabili.OutputRate_Read
            Variabili.FiltroDigit = Variabili.FiltroDigit_Read
            Variabili.val_div = Variabili.val_div_Read
            Variabili.Indirizzo = Variabili.Indirizzo_Read
            Variabili.BaudCom2 = Variabili.BaudCom2_Read
            Variabili.Protoc = Variabili.Protoc_Read
            Variabili.Compatib = Variabili.Compatib_Read

            Me.TextChannel.Text = Str(Variabili.NumCanali)
            ' The stored codes are used directly as SelectedIndex values, so Output_Rate, val_div
            ' and Compatib must be valid positions in their lists. An out-of-range value throws
            ' and ends the method here.
            Me.ComboBoxRate.SelectedIndex = Variabili.Output_Rate
            Me.TextBoxFilter.Text = Str(Variabili.FiltroDigit)
            Me.ComboBoxVD.SelectedIndex = Variabili.val_div
            Me.TextBoxAddr.Text = Variabili.Indirizzo
            Me.ComboBoxCmp.SelectedIndex = Variabili.Compatib
            ' The baud and format controls are offered only when the link is not running at 9600
            ' baud; at 9600 they are hidden.
            If Variabili.Connessione_Baud <> Variabili.BAUD_9600 Then
                Set_Baud_Layer()
            Else
                Me.ComboBaud.Visible = False
                Me.SetBaud.Visible = False
                Me.Label17.Visible = False
                Me.Label15.Visible = False
                Me.SetFormat.Visible = False
                Me.ComboFormat.Visible = False
            End If

            ' A stored delay of 0 falls back to 200 ms before it becomes Timer1's interval,
            ' because a Windows Forms timer needs an interval of at least 1.
            If Variabili.Delay_load = 0 Then Variabili.Delay_load = 200
            Me.TextBoxDelay.Text = Str(Variabili.Delay_load)
            Me.Timer1.Interval = CInt(Variabili.Delay_load)

            'inizializza text di calibratura
            Me.Peso1.Visible = True
            ' Channel 1's reading is always shown. Channel k is shown when NumCanali is greater
            ' than k-1; for example, with NumCanali = 4, channels 1 to 4 are visible and channels
            ' 5 to 8 are hidden.
            Me.Weight1.Visible = True
            If Variabili.NumCanali > 1 Then
                Me.Peso2.Visible = True
                Me.Weight2.Visible = True
            Else
                Me.Peso2.Visible = False
                Me.Weight2.Visible = False
            End If
            ' From channel 3 on, the capacity, full-scale and zero boxes and their label are
            ' switched together with the reading. Those of channels 1 and 2 are not changed here.
            If Variabili.NumCanali > 2 Then
                Me.Peso3.Visible = True
                Me.Weight3.Visible = True
                Me.TextCapac3.Visible = True
                Me.TextmVFS3.Visible = True
                Me.TextZero3.Visible = True
                Me.Label6.Visible = True
            Else
                Me.Peso3.Visible = False
                Me.Weight3.Visible = False
                Me.TextCapac3.Visible = False
                Me.TextmVFS3.Visible = False
                Me.TextZero3.Visible = False
                Me.Label6.Visible = False
            End If
            If Variabili.NumCanali > 3 Then
                Me.Peso4.Visible = True
                Me.Weight4.Visible = True
                Me.TextCapac4.Visible = True
                Me.TextmVFS4.Visible = True
                Me.TextZero4.Visible = True
                Me.Label8.Visible = True
            Else
                Me.Peso4.Visible = False
                Me.Weight4.Visible = False
                Me.TextCapac4.Visible = False
                Me.TextmVFS4.Visible = False
                Me.TextZero4.Visible = False
                Me.Label8.Visible = False
            End If
            If Variabili.NumCanali > 4 Then
                Me.Peso5.Visible = True
                Me.Weight5.Visible = True
                Me.TextCapac5.Visible = True
                Me.TextmVFS5.Visible = True
                Me.TextZero5.Visible = True
                Me.Label9.Visible = True
            Else
                Me.Peso5.Visible = False
                Me.Weight5.Visible = False
                Me.TextCapac5.Visible = False
                Me.TextmVFS5.Visible = False
                Me.TextZero5.Visible = False
                Me.Label9.Visible = False
            End If
            If Variabili.NumCanali > 5 Then
                Me.Peso6.Visible = True
                Me.Weight6.Visible = True
                Me.TextCapac6.Visible = True
                Me.TextmVFS6.Visible = True
                Me.TextZero6.Visible = True
                Me.Label11.Visible = True
            Else

                Me.Peso6.Visible = False
                Me.Weight6.Visible = False
                Me.TextCapac6.Visible = False
                Me.TextmVFS6.Visible = False
                Me.TextZero6.Visible = False
                Me.Label11.Visible = False
            End If
            If Variabili.NumCanali > 6 Then
                Me.Peso7.Visible = True
                Me.Weight7.Visible = True
                Me.TextCapac7.Visible = True
                Me.TextmVFS7.Visible = True
                Me.TextZero7.Visible = True
                Me.Label12.Visible = True
            Else
                Me.Peso7.Visible = False
                Me.Weight7.Visible = False
                Me.TextCapac7.Visible = False
                Me.TextmVFS7.Visible = False
                Me.TextZero7.Visible = False
                Me.Label12.Visible = False
            End If
            If Variabili.NumCanali > 7 Then
                Me.Peso8.Visible = True
                Me.Weight8.Visible = True
                Me.TextCapac8.Visible = True
                Me.TextmVFS8.Visible = True
                Me.TextZero8.Visible = True
                Me.Label13.Visible = True
            Else
                Me.Peso8.Visible = False
                Me.Weight8.Visible = False
                Me.TextCapac8.Visible = False
                Me.TextmVFS8.Visible = False
                Me.TextZero8.Visible = False
                Me.Label13.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RateButton.Click
        ' A rate request is posted only when the chosen index differs from the current
        ' Output_Rate; choosing the same rate does nothing.
        If Me.ComboBoxRate.SelectedIndex <> Variabili.Output_Rate Then Variabili.flag_operazione = Variabili.SET_RATE
    End Sub

    ''' <summary>
    ''' Each tick lowers Variabili.timeout_com by one, and when the count is already 0 the timer
    ''' stops itself. The waits in this class treat 0 as timed out, so a start value of 5 at 100 ms
    ''' gives about half a second.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If Variabili.timeout_com Then
            Variabili.timeout_com -= 1
        Else
            Me.Timer2.Stop()
        End If

    End Sub

    Private Sub ComboBoxCh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCh.SelectedIndexChanged
        Try
            ' Index 8 means all channels. Indices 0 to 7 are channels 1 to 8, so index 0 shows
            ' "Channel 1".
            If Me.ComboBoxCh.SelectedIndex <> 8 Then
                Me.LabelChan.Text = "Channel: " + Str(Me.ComboBoxCh.SelectedIndex + 1)
            Else
                Me.LabelChan.Text = "Channel: All"
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub FilterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterButton.Click
        Variabili.flag_operazione = Variabili.SET_FILTER
    End Sub

    Private Sub ValDivButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValDivButton.Click
        Variabili.flag_operazione = Variabili.SET_VALDIV
    End Sub

    Private Sub Zero_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zero_button.Click
        Variabili.flag_operazione = Variabili.TARA_ZERO
    End Sub

    Private Sub FSbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FSbutton.Click
        Variabili.flag_operazione = Variabili.TARA_SPAN
    End Sub

    Private Sub CalButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalButton.Click
        Variabili.flag_operazione = Variabili.TARA_SHEET
    End Sub

    Private Sub SaveEscButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveEscButton.Click
        Variabili.flag_operazione = Variabili.EXIT_AND_SAVE
    End Sub

    ''' <summary>
    ''' Uses the typed delay as Timer1's interval in milliseconds. A value of 0 becomes 1, because a
    ''' Windows Forms timer interval must be at least 1.
    ''' </summary>
    Private Sub DelayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelayButton.Click
        Try
            Variabili.Delay_load = Me.TextBoxDelay.Text
            If Variabili.Delay_load = 0 Then Variabili.Delay_load = 1
            Me.Timer1.Interval = CInt(Variabili.Delay_load)
        Catch ex As Exception
            ' Text that is not a number, or a negative delay, leaves the delay as it was.
            Variabili.Delay_load = Me.Timer1.Interval
            Me.TextBoxDelay.Text = Str(Variabili.Delay_load)
        End Try
    End Sub

    Private Sub BootButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BootButton.Click
        Variabili.flag_operazione = Variabili.ENTER_BOOT
    End Sub

    ''' <summary>
    ''' Shows Config modally, so this handler returns only after that dialog closes. Any error
    ''' raised from it is ignored.
    ''' </summary>
    Private Sub ZeroFSButt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeroFSButt.Click
        Try
            Config.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadButton.Click
        Try
            Variabili.FileOpen = Nothing
            OpenFile.Filter = "File Testo|*.txt"
            OpenFile.FileName = ""
            OpenFile.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory
            OpenFile.ShowDialog()
            Variabili.FileOpen = OpenFile.FileName
            ' A cancelled dialog leaves FileName empty, which compares as equal to Nothing, so no
            ' load is requested.
            If Variabili.FileOpen <> Nothing Then
                ' The line count is reset before LOAD_CONFIGURATION, so loading starts from the first
                ' line of the chosen file.
                Variabili.Numero_Righe = 0
                Variabili.flag_operazione = Variabili.LOAD_CONFIGURATION
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetBaud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetBaud.Click
        Variabili.flag_operazione = Variabili.SET_BAUD
    End Sub

    Private Sub SetAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetAddress.Click
        Variabili.flag_operazione = Variabili.SET_ADDRESS
    End Sub

    ''' <summary>
    ''' Stores the chosen display mode (millivolt per volt, gross weight or points) in
    ''' flag_leggi_dati and relabels the eight channel captions in the current language. The total
    ''' fields are hidden only in millivolt mode. An index that matches none of the three modes
    ''' still updates flag_leggi_dati but leaves the captions unchanged.
    ''' </summary>
    Private Sub ComboBoxVisual_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxVisual.SelectedIndexChanged
        Try
            Variabili.flag_leggi_dati = ComboBoxVisual.SelectedIndex
            If Variabili.flag_leggi_dati = Variabili.MILLIVOLT Then
                If Variabili.Lingua = Variabili.POLACCO Then
                    Me.Weight1.Text = "Miliwolt/V 1"
                    Me.Weight2.Text = "Miliwolt/V 2"
                    Me.Weight3.Text = "Miliwolt/V 3"
                    Me.Weight4.Text = "Miliwolt/V 4"
                    Me.Weight5.Text = "Miliwolt/V 5"
                    Me.Weight6.Text = "Miliwolt/V 6"
                    Me.Weight7.Text = "Miliwolt/V 7"
                    Me.Weight8.Text = "Miliwolt/V 8"
                Else
                    Me.Weight1.Text = "Millivolt/V 1"
                    Me.Weight2.Text = "Millivolt/V 2"
                    Me.Weight3.Text = "Millivolt/V 3"
                    Me.Weight4.Text = "Millivolt/V 4"
                    Me.Weight5.Text = "Millivolt/V 5"
                    Me.Weight6.Text = "Millivolt/V 6"
                    Me.Weight7.Text = "Millivolt/V 7"
                    Me.Weight8.Text = "Millivolt/V 8"
                End If
                Me.WeightTot.Visible = False
                Me.PesoTotale.Visible = False
            ElseIf Variabili.flag_leggi_dati = Variabili.PESO_LORDO Then
                If Variabili.Lingua = Variabili.POLACCO Then
                    Me.Weight1.Text = "Waga 1"
                    Me.Weight2.Text = "Waga 2"
                    Me.Weight3.Text = "Waga 3"
                    Me.Weight4.Text = "Waga 4"
                    Me.Weight5.Text = "Waga 5"
                    Me.Weight6.Text = "Waga 6"
                    Me.Weight7.Text = "Waga 7"
                    Me.Weight8.Text = "Waga 8"
                Else
                    Me.Weight1.Text = "Weight 1"
                    Me.Weight2.Text = "Weight 2"
                    Me.Weight3.Text = "Weight 3"
                    Me.Weight4.Text = "Weight 4"
                    Me.Weight5.Text = "Weight 5"
                    Me.Weight6.Text = "Weight 6"
                    Me.Weight7.Text = "Weight 7"
                    Me.Weight8.Text = "Weight 8"
                End If
                Me.WeightTot.Visible = True


                Me.PesoTotale.Visible = True


            ElseIf Variabili.flag_leggi_dati = Variabili.PUNTI Then
                If Variabili.Lingua = Variabili.POLACCO Then
                    Me.Weight1.Text = "Punkty 1"
                    Me.Weight2.Text = "Punkty 2"
                    Me.Weight3.Text = "Punkty 3"
                    Me.Weight4.Text = "Punkty 4"
                    Me.Weight5.Text = "Punkty 5"
                    Me.Weight6.Text = "Punkty 6"
                    Me.Weight7.Text = "Punkty 7"
                    Me.Weight8.Text = "Punkty 8"
                Else
                    Me.Weight1.Text = "Points 1"
                    Me.Weight2.Text = "Points 2"
                    Me.Weight3.Text = "Points 3"
                    Me.Weight4.Text = "Points 4"
                    Me.Weight5.Text = "Points 5"
                    Me.Weight6.Text = "Points 6"
                    Me.Weight7.Text = "Points 7"
                    Me.Weight8.Text = "Points 8"
                End If
                Me.WeightTot.Visible = True

                Me.PesoTotale.Visible = True

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Asks where to write the configuration, suggesting Config.txt, and stores the chosen path in
    ''' Variabili.FileSave before posting SAVE_TO_FILE.
    ''' </summary>
    Private Sub SalvaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaButton.Click
        Try
            If Variabili.Lingua = Variabili.INGLESE Then
                SaveFile.Filter = "Text File|*.txt"
                SaveFile.Title = "Save file"
            Else
                SaveFile.Filter = "Plik tekstowy|*.txt"
                SaveFile.Title = "Zapisz plik"
            End If

            SaveFile.SupportMultiDottedExtensions = False
            SaveFile.FileName = "Config.txt"
            ' Cancelling or giving an empty name clears any pending request instead of posting
            ' SAVE_TO_FILE.
            If SaveFile.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Or SaveFile.FileName = Nothing Then
                Variabili.flag_operazione = Variabili.LEGGI_PESO
            Else
                Variabili.FileSave = SaveFile.FileName
                Variabili.flag_operazione = Variabili.SAVE_TO_FILE  'scrive configurazione su file txt
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FineButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FineButton.Click
        Variabili.flag_operazione = Variabili.SAVE_AND_END
    End Sub

    ''' <summary>
    ''' Opens the PDF manual in the program folder with the application associated with PDF files. A
    ''' missing file or no such application ends in the catch, which shows a message in the current
    ''' language.
    ''' </summary>
    Private Sub ManualeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualeToolStripMenuItem.Click
        Try
            Process.Start(Application.StartupPath + "\Man_PWIN02.pdf")
        Catch ex As Exception
            If Variabili.Lingua = Variabili.INGLESE Then
                MsgBox("Manual not available", MsgBoxStyle.Critical)
            Else
                MsgBox("Podręcznik nie jest dostępna", MsgBoxStyle.Critical)
            End If
        End Try
    End Sub

    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        Variabili.flag_operazione = Variabili.EXIT_WITHOUT_SAVE
    End Sub

    ''' <summary>
    ''' Switches to English, reapplies the texts through Gestione_Lingua_JBOX and stores the choice
    ''' in Lingua.txt, replacing its content. If the file cannot be written, the switch still holds
    ''' for this session but is not remembered.
    ''' </summary>
    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        Dim NomeFile As String
        Dim InfoFile As String
        Variabili.Lingua = Variabili.INGLESE
        Gestione_Lingua_JBOX()
        'salva modalità su file
        InfoFile = "INGLESE"
        Try
            NomeFile = Application.StartupPath
            NomeFile += "\Lingua.txt"
            My.Computer.FileSystem.WriteAllText(NomeFile, InfoFile, False)
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Does the same as the English handler but selects Polish and writes POLACCO to the same
    ''' Lingua.txt.
    ''' </summary>
    Private Sub PolskiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PolskiToolStripMenuItem.Click
        Dim NomeFile As String
        Dim InfoFile As String
        Variabili.Lingua = Variabili.POLACCO
        Gestione_Lingua_JBOX()
        'salva modalità su file
        InfoFile = "POLACCO"
        Try
            NomeFile = Application.StartupPath
            NomeFile += "\Lingua.txt"
            My.Computer.FileSystem.WriteAllText(NomeFile, InfoFile, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Butt_ProgIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_ProgIP.Click
        Variabili.flag_operazione = Variabili.SET_IP_MASK
    End Sub

    Private Sub Butt_ReadIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_ReadIP.Click
        Variabili.flag_operazione = Variabili.READ_IP_MASK
    End Sub


    Private Sub Butt_Read_Area_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_Read_Area.Click
        Variabili.flag_operazione = Variabili.READ_DIMENSIONI
    End Sub

    Private Sub Butt_Prog_Area_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_Prog_Area.Click
        ' Each list index picks a size in steps of 32, starting at 32: index 0 gives 32 and index
        ' 3 gives 128. With nothing selected the index is -1, which gives 0. Both sizes are stored
        ' before SET_DIMENSIONI is posted.
        Variabili.Input_Dim = ComboIN_Area.SelectedIndex * 32 + 32
        Variabili.Output_Dim = ComboOUT_Area.SelectedIndex * 32 + 32
        Variabili.flag_operazione = Variabili.SET_DIMENSIONI
    End Sub

    Private Sub CalibrationForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stops the device watcher when the window closes, but only if one was created.
        If _deviceWatcher IsNot Nothing Then _deviceWatcher.Stop()
    End Sub

    Private Sub SetPDT404_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPDT404.Click
        Variabili.flag_operazione = Variabili.SET_COMPATIB
    End Sub

End Class
