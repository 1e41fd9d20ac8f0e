' Sets the form's captions and shared message strings for Polish or English, and fills the
' display, rate and baud combo boxes according to the board settings held in shared fields. The
' language routine picks one of two branches from Lingua, and the fields it assigns are the texts
' that the form's other messages and buttons use. Set_Baud_Layer and Init_combo_BaudRate test
' overlapping conditions on Protoc and Num_Programma, one to choose which baud and format controls
' are visible and the other to choose which rate list ComboBaud holds. Init_combo_BaudRate relies
' on BaudCom2 already holding the stored index, and it may reset that field to 0 when the index
' does not fit the list just built. Set_Baud_Layer likewise needs ComboFormat to hold items before
' it selects FormatCom2_Read.
Imports System.IO.Ports
Imports System.Management

Partial Public Class CalibrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' POLACCO selects Polish; any other Lingua, INGLESE included, selects English. It sets control
    ''' captions and the shared message strings, and running it again overwrites all of them, so it
    ''' can be called again after a language change.
    ''' </summary>
    Public Sub Gestione_Lingua_JBOX()

        If Lingua = POLACCO Then
            Me.Label18.Text = "Wyświetlam:"
            TestoVersion = "Wersja oprogram.:"
            TestoMsgErr = "BŁĄD "
            TestoSave = "Zapisz dane"
            TestoDisconetti = "Rozłącz   "
            TestoStop = "Stop zapisu"
            TestoConnetti = "Połącz "
            TestoMemEseguite = "Wykonano zapisy: "
            TestoEnablePanel = "Pokaż Panel Ustawień "
            TestoDisablePanel = "Schowaj Panel Ustawień"
            Testo_ErrFile = "Błąd zarządzania plikiem"
            SaveCh_OK = "Poprawny zapis liczby kanałów     "
            Not_SaveCh = "Błąd: liczba kanałów nie może być zapisana"
            SetChannel = "Ustaw liczbę kanałów  "
            SaveOutput = "Poprawny zapis szybk. wyjśc."
            Not_Output = "Błąd: Nie można zapisać szybk. wyj."
            SetOutput = "Ustaw szybk. wyj"
            SaveFilter = "Zapis filtru"
            SetFilter = "Zapis filtru"
            Not_SaveFilter = "Błąd: Nie można zapisać filtru cyfrow."
            SaveDiv = "Zapis rozdziel. ekranu"
            SetDiv = "Ustaw rozdziel. ekranu"
            Not_SetDiv = "Błąd: Nie można zapisać rodziel. ekranu "
            ErrorRepeat = "Błąd w ustawieniu rozdzielczości ekranu, powtórz "
            SalvaZero = "Zapisz Zero"
            ZeroSalvato = "Zapis zera"
            MsgZero = "Kalibracja zera "
            MsgSpan = "Kalibracja zakres "
            SheetCalibr = "Tabelka kalibracji    "
            SalvaSpan = "Zapisz zakres"
            SpanSalvato = "Zapis zakresu"
            SalvaBaud = "Poprawny zapis prędkości"
            ImpostaBaud = "Ustaw prędkość"
            ImpostaFormato = "Ustaw Format"
            SetProtoc = "ustawić protokół"
            SetProtoc_OK = "Protokół zapisany poprawnie"
            SetCompatib_OK = "zapisany poprawnie"
            SetCompatibility = "Set Compatibility"
            SetDim = "ustawić Rozmiar"
            SaveAddr = "Poprawny zapis adresu  "
            SetAddr = "Ustaw Adres"
            Testo_Load = "Wczytaj konfigurację"
            ErrLine_1 = "Linia "
            ErrLine_2 = " jest nieważna i będzie pominięta."
            Testo_ErrPort = "Port niedostępny!  "
            Testo_ErrCom = "Błąd komunikacji!  "
            File_Saved = "Poprawny zapis pliku"
            Save_toFile = "Zapisz do pliku"
            Me.EscButton.Text = "Wyjdż bez zapisu "
            Me.SaveEscButton.Text = "Zapisz i wyjdź"
            Me.LoadButton.Text = "Wczytaj ustawienia"

            Me.SetBaud.Text = "Ustaw Szybk."
            Me.Label17.Text = "Szybk. Com2:"
            Me.SetAddress.Text = "Ustaw adr"
            Me.Label16.Text = "Adres:  "
            Me.DelayButton.Text = "Ustaw opóź."
            Me.Ritardo.Text = "Opóź.:"
            Me.ValDivButton.Text = "Ustaw dz."
            Me.ValDiv.Text = "Działka :"
            Me.FilterButton.Text = "Ustaw filtr"
            Me.Filtro.Text = "Filtr cyfrowy :"
            Me.RateButton.Text = "Ustaw szybkość"
            Me.Output.Text = "Szybkość wyjścia:"
            Me.SetChButton.Text = "Ustaw kan."
            Me.Canale.Text = "Kanały:  "
            Me.WeightTot.Text = "SUMA "
            Me.Weight1.Text = "Waga 1"
            Me.Weight2.Text = "Waga 2"
            Me.Weight3.Text = "Waga 3"
            Me.Weight4.Text = "Waga 4"
            Me.Weight5.Text = "Waga 5"
            Me.Weight6.Text = "Waga 6"
            Me.Weight7.Text = "Waga 7"
            Me.Weight8.Text = "Waga 8"
            ' SelectedTab reaches only the page that is currently selected, so each index is
            ' selected before its caption is written. The final reset to 0 leaves the first page
            ' showing, whichever page was open before the call.
            Me.TabTaratura.SelectedIndex = 0
            Me.TabTaratura.SelectedTab.Text = "Kalibracja Wagi Własnej"
            Me.TabTaratura.SelectedIndex = 1
            Me.TabTaratura.SelectedTab.Text = "Tabelka kalibracji    "
            Me.TabTaratura.SelectedIndex = 2
            Me.TabTaratura.SelectedTab.Text = "Zapisz konfigurację"
            Me.TabTaratura.SelectedIndex = 0
            Me.NumOfChan.Text = "Liczba kanałów:    "
            Me.LabelChan.Text = "Kanał:  "
            Me.LabelZero.Text = "Przy nieobciążonym czujniku naciśnij Kalibracja zera"
            Me.Zero_button.Text = "Kalibracja zera "
            Me.Label1.Text = "Załaduj wzorzec i wprowadź jego wartość,               potem naciśnij Kalibracja zakresu"
            Me.FSbutton.Text = "Kalibracja zakresu"
            Me.Label7.Text = "Obciążenie"
            Me.Label2.Text = "mV/V zakr."
            Me.CalButton.Text = "Ustaw Kalibr."
            Me.Label10.Text = "Koniec konfiguracji, naciśnij ‘End’ aby zapisać obecną konfigurację w pamięci i zamknąć procedurę konfiguracji."
            Me.Label14.Text = "Naciśnij ‘Zapis do pliku’ aby zapisać obecne ustawienia. UWAGA: zawartość tabelki kalibracji nie jest zapisywana w pamięci: MUSISZ ją zapisać w pliku konfiguracyjnym przed lub zaraz po programowaniu by móc ją wczytać ponownie."
            Me.SalvaButton.Text = "Zapis do pliku"
            Me.EsciToolStripMenuItem.Text = "WYJŚCIE"
            Me.ManualeToolStripMenuItem.Text = "INSTRUKCJA"
            Me.LinguaToolStripMenuItem.Text = "JĘZYK"

            SalvaTCP = "IP i Maska poprawnie zapisane"
            ReadTCP = "IP i Maska załadowany prawidłowo"
            LeggiTCP = "IP i Maska załadowany"
            ImpostaTCP = "IP i Maska zapisane"
            ErrorSalvaTCP = "Błąd, aby ustawić adres IP i maska"
            ErrorReadTCP = "IP Błąd odczytu i Mask"
            Me.Butt_ReadIP.Text = "czytać"
            ReadDim = "Rozmiar załadowany prawidłowo"
            LeggiDim = "Rozmiar załadowany"
            ErrorReadDim = "Rozmiar Błąd odczytu"
            ' These three strings are identical in both branches, so their text does not change
            ' with the chosen language.
            AzzeraCont = "ATTENZIONE! QUESTO COMANDO AZZERA IL NUMERO DI MEMORIZZAZIONI FIN QUI ESEGUITO. CONTINUARE?"
            Azzerato = "AZZERAMENTO CONTATORE MEMORIZZAZIONI AVVENUTO"
            ErrorAzzerato = "ERRORE AZZERAMENTO CONTATORE MEMORIZZAZIONI"

        Else

            Me.Label18.Text = "Displaying:"
            TestoVersion = "Software Version:"
            TestoMsgErr = "ERROR"
            TestoSave = "Save Data"
            TestoDisconetti = "Disconnect"
            TestoStop = "Stop Saving"
            TestoConnetti = "Connect"
            TestoMemEseguite = "Saves performed: "
            TestoEnablePanel = "Enable Setting Pannel"
            TestoDisablePanel = "Disable Setting Pannel"
            Testo_ErrFile = "Error file management"
            SaveCh_OK = "Number of channels saved correctly"
            Not_SaveCh = "Error: number of channels can not be saved"
            SetChannel = "Set number of channels"
            SaveOutput = "Output Rate saved correctly"
            Not_Output = "Error: Output Rate can not be saved"
            SetOutput = "Set Output Rate"
            SaveFilter = "Filter saved"
            SetFilter = "Set Filter"
            Not_SaveFilter = "Error: Digital Filter can not be saved"
            SaveDiv = "Display Division saved"
            SetDiv = "Set Display Division"
            Not_SetDiv = "Error: Display Division can not be saved"
            ErrorRepeat = "Error setting the Display Division, repeat please"
            SalvaZero = "Save Zero"
            ZeroSalvato = "Zero Saved"
            MsgZero = "Zero Calibration"
            MsgSpan = "FS Calibration"
            SheetCalibr = "Data Sheet Calibration"
            SalvaSpan = "Save Span"
            SpanSalvato = "Span Saved"
            SalvaBaud = "Baud Rate saved correctly"
            ImpostaBaud = "Set Baud Rate"
            ImpostaFormato = "Set Format"
            SetProtoc = "Set Protocoll"
            SetProtoc_OK = "Protocol saved correctly"
            SetCompatibility = "Set Compatibility"
            SetCompatib_OK = "Compatibility saved correctly"
            SetDim = "Set Dimensions"
            SaveAddr = "Address saved correctly"
            SetAddr = "Set Address"
            Testo_Load = "Load Configuration"
            ErrLine_1 = "Line "
            ErrLine_2 = " is not valid and will be skipped."
            Testo_ErrPort = "Port not available!"
            Testo_ErrCom = "Comunication Error!"
            File_Saved = "File saved correctly"
            Save_toFile = "Save to File"
            Me.EscButton.Text = "Exit without Save"
            Me.SaveEscButton.Text = "Save and Exit"
            Me.LoadButton.Text = "Load Saved Setting"

            Me.SetBaud.Text = "Set Baud"
            Me.Label17.Text = "Baud Com2:"
            Me.SetAddress.Text = "Set Addr"
            Me.Label16.Text = "Address:"
            Me.DelayButton.Text = "Set Delay"
            Me.Ritardo.Text = "Delay:"
            Me.ValDivButton.Text = "Set Div"
            Me.ValDiv.Text = "Division:"
            Me.FilterButton.Text = "Set Filter"
            Me.Filtro.Text = "Digital Filter:"
            Me.RateButton.Text = "Set Rate"
            Me.Output.Text = "Output Rate:"
            Me.SetChButton.Text = "Set Chan."
            Me.Canale.Text = "Channels:"
            Me.WeightTot.Text = "TOTAL"
            Me.Weight1.Text = "Weight 1"
            Me.Weight2.Text = "Weight 2"
            Me.Weight3.Text = "Weight 3"
            Me.Weight4.Text = "Weight 4"
            Me.Weight5.Text = "Weight 5"
            Me.Weight6.Text = "Weight 6"
            Me.Weight7.Text = "Weight 7"
            Me.Weight8.Text = "Weight 8"
            Me.TabTaratura.SelectedIndex = 0
            Me.TabTaratura.SelectedTab.Text = "Dead Weight Calib."
            Me.TabTaratura.SelectedIndex = 1
            Me.TabTaratura.SelectedTab.Text = "Data Sheet Calib."
            Me.TabTaratura.SelectedIndex = 2
            Me.TabTaratura.SelectedTab.Text = "Save Config."
            Me.TabTaratura.SelectedIndex = 0
            Me.NumOfChan.Text = "Number of Channels:"
            Me.LabelChan.Text = "Channel:"
            Me.LabelZero.Text = "With the load cell unloaded press Zero Calibration"
            Me.Zero_button.Text = "Zero Calibration"
            Me.Label1.Text = "Load a known weight and enter the value here,                      then press FS Calibration"
            Me.FSbutton.Text = "FS Calibration"
            Me.Label7.Text = "Capacity"
            Me.Label2.Text = "mV/V FS"
            Me.CalButton.Text = "Set Calibr."
            Me.Label10.Text = "End of configuration: press 'End' button to save current configuration in the board memory and close configuration procedure."
            Me.Label14.Text = "Press 'Save to File' button to save current settings configured. REMEMBER: the data sheet calibration information are not stored in the board memory: you MUST save them in the settings file before or immediately after programming, in oreder toload them from it."
            Me.SalvaButton.Text = "Save to File"
            Me.EsciToolStripMenuItem.Text = "EXIT"
            Me.ManualeToolStripMenuItem.Text = "MANUAL"
            Me.LinguaToolStripMenuItem.Text = "LANGUAGE"

            SalvaTCP = "IP and Mask saved correctly"
            ReadTCP = "IP and Mask loaded correctly"
            LeggiTCP = "IP and Mask loaded"
            ImpostaTCP = "Set IP and Mask"
            ErrorSalvaTCP = "Error to set IP and Mask"
            ErrorReadTCP = "Error reading IP and Mask"
            ReadDim = "Dimensions loaded correctly"
            LeggiDim = "Dimensions loaded"
            ErrorReadDim = "Error reading Dimensions"
            AzzeraCont = "ATTENZIONE! QUESTO COMANDO AZZERA IL NUMERO DI MEMORIZZAZIONI FIN QUI ESEGUITO. CONTINUARE?"
            Azzerato = "AZZERAMENTO CONTATORE MEMORIZZAZIONI AVVENUTO"
            ErrorAzzerato = "ERRORE AZZERAMENTO CONTATORE MEMORIZZAZIONI"

            Me.Butt_ReadIP.Text = "Read"

        End If

        ' These three captions are taken from the strings the branch above has just assigned, so
        ' they always match the chosen language. They show the Save, Disconnect and Enable Panel
        ' texts, whatever those buttons displayed before the call.
        Me.SaveButton.Text = TestoSave
        Me.DisconnectButton.Text = TestoDisconetti
        Me.EnableButton.Text = TestoEnablePanel
        ' Clearing first keeps repeated calls from stacking duplicate entries. It also leaves the
        ' combo with no selection, which this method does not restore. Both languages add the
        ' three modes in the same order, so a given index names the same mode in either language.
        ComboBoxVisual.Items.Clear()
        If Lingua = POLACCO Then
            ComboBoxVisual.Items.Add("     WAGA")
            ComboBoxVisual.Items.Add("   PUNKTY")
            ComboBoxVisual.Items.Add("MILIWOLT/V")
        Else
            ComboBoxVisual.Items.Add("   WEIGHT")
            ComboBoxVisual.Items.Add("   POINTS")
            ComboBoxVisual.Items.Add("MILLIVOLT/V")
        End If
        ' The version caption is the language-specific prefix followed by Versione_text, so it is
        ' rebuilt on every language change.
        Me.Version.Text = TestoVersion & Versione_text
    End Sub

    ''' <summary>
    ''' Chooses one of three visibility layouts for the second port's baud and format controls. The
    ''' order of the tests matters: program 11 takes the first branch even under MODBUS, so it never
    ''' shows the format controls. Program 35001 with DEVICENET or CANOPEN also takes the first
    ''' branch. Any protocol not named here, on any other program, falls to the branch that hides
    ''' all six controls.
    ''' </summary>
    Public Sub Set_Baud_Layer()

        ' This branch shows the baud controls and hides the format controls, which an earlier
        ' call under program 35001 with MODBUS may have shown.
        If (Protoc = DEVICENET) Or (Protoc = CANOPEN) Or (Num_Programma = 11) Then
            Me.ComboBaud.Visible = True
            Me.SetBaud.Visible = True
            Me.Label17.Visible = True
            Me.Label15.Visible = False
            Me.SetFormat.Visible = False
            Me.ComboFormat.Visible = False

        ElseIf Num_Programma = 35001 And Protoc = MODBUS Then
            ' Only program 35001 with MODBUS shows the format controls as well as the baud
            ' controls.
            Me.ComboBaud.Visible = True
            Me.SetBaud.Visible = True
            Me.Label17.Visible = True
            Me.Label15.Visible = True
            Me.SetFormat.Visible = True
            Me.ComboFormat.Visible = True
            ' This method has no Try block. If ComboFormat is still empty, or FormatCom2_Read is
            ' outside its index range, the assignment throws to the caller.
            ComboFormat.SelectedIndex = FormatCom2_Read

        Else
            ' Reached, for example, under MODBUS on a program other than 11 or 35001. Hiding all
            ' six controls keeps stale baud or format controls from an earlier layout off the
            ' screen.
            Me.ComboBaud.Visible = False
            Me.SetBaud.Visible = False
            Me.Label17.Visible = False
            Me.Label15.Visible = False
            Me.SetFormat.Visible = False
            Me.ComboFormat.Visible = False


        End If
    End Sub

    ''' <summary>
    ''' Fills the output-rate combo from Filter_Type. A value of 0 gives five rates at indexes 0 to
    ''' 4; any other value appends five low-pass entries at indexes 5 to 9. Indexes 0 to 4 name the
    ''' same rates in both lists, so an index below 5 keeps its meaning when the filter type
    ''' changes. No entry is selected afterwards. The empty Catch discards any exception, so the
    ''' method always returns normally.
    ''' </summary>
    Public Sub Init_combo_ADC_Filter()
        Try

            Me.ComboBoxRate.Items.Clear()

            If Filter_Type = 0 Then

                Me.ComboBoxRate.Items.Add(" 50 Hz")    '0
                Me.ComboBoxRate.Items.Add("100 Hz")    '1
                Me.ComboBoxRate.Items.Add("200 Hz")    '2
                Me.ComboBoxRate.Items.Add("400 Hz")    '3
                Me.ComboBoxRate.Items.Add("800 Hz")    '4

            Else

                Me.ComboBoxRate.Items.Add(" 50 Hz")  '0
                Me.ComboBoxRate.Items.Add("100 Hz")  '1
                Me.ComboBoxRate.Items.Add("200 Hz")  '2
                Me.ComboBoxRate.Items.Add("400 Hz")  '3
                Me.ComboBoxRate.Items.Add("800 Hz")  '4
                Me.ComboBoxRate.Items.Add("LP: 3Hz") '5
                Me.ComboBoxRate.Items.Add("LP: 5Hz") '6
                Me.ComboBoxRate.Items.Add("LP:10Hz") '7
                Me.ComboBoxRate.Items.Add("LP:20Hz") '8
                Me.ComboBoxRate.Items.Add("LP:40Hz") '9

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds ComboBaud for the current protocol, program and connection speed, then selects
    ''' BaudCom2 in it. Any exception, including an out-of-range selection, is discarded by the
    ''' empty Catch. In that case the combo stays filled but may have no selection.
    ''' </summary>
    Public Sub Init_combo_BaudRate()
        Try
            Me.ComboBaud.Items.Clear()

            ' This group is used only when Protoc is CANOPEN and Connessione_Baud is not 9600.
            ' CANOPEN at 9600 falls through to the shorter lists below. Branch order matters: program
            ' 35001 with CANOPEN at another rate gets this group, not the 1200 to 115200 list.
            If (Connessione_Baud <> BAUD_9600) And (Protoc = CANOPEN) Then
                ' Programs 15 and 35001 put LSS first, giving nine entries at indexes 0 to 8.
                ' Program 18 drops LSS, so the same rate sits one index lower: 125 K is index 3
                ' for program 15 but 2 for program 18.
                If (Num_Programma = 15 Or Num_Programma = 35001) Then
                    Me.ComboBaud.Items.Add("    LSS")
                    Me.ComboBaud.Items.Add("   20 K")
                    Me.ComboBaud.Items.Add("   50 K")
                    Me.ComboBaud.Items.Add("  125 K")
                    Me.ComboBaud.Items.Add("  250 K")
                    Me.ComboBaud.Items.Add("  500 K")
                    Me.ComboBaud.Items.Add("  800 K")
                    Me.ComboBaud.Items.Add("    1 M")
                    Me.ComboBaud.Items.Add("   AUTO")
                ElseIf Num_Programma = 18 Then
                    Me.ComboBaud.Items.Add("   20 K")
                    Me.ComboBaud.Items.Add("   50 K")
                    Me.ComboBaud.Items.Add("  125 K")
                    Me.ComboBaud.Items.Add("  250 K")
                    Me.ComboBaud.Items.Add("  500 K")
                    Me.ComboBaud.Items.Add("  800 K")
                    Me.ComboBaud.Items.Add("    1 M")
                    Me.ComboBaud.Items.Add("   AUTO")
                Else
                    ' Any other program gets seven entries, starting at 10 K and ending at 1 M,
                    ' with no 800 K, LSS or AUTO.
                    Me.ComboBaud.Items.Add("   10 K")
                    Me.ComboBaud.Items.Add("   20 K")
                    Me.ComboBaud.Items.Add("   50 K")
                    Me.ComboBaud.Items.Add("  125 K")
                    Me.ComboBaud.Items.Add("  250 K")
                    Me.ComboBaud.Items.Add("  500 K")
                    Me.ComboBaud.Items.Add("    1 M")
                End If
            ElseIf (Num_Programma = 11) Then
                Me.ComboBaud.Items.Add("   9600")
                Me.ComboBaud.Items.Add("  38400")
                Me.ComboBaud.Items.Add(" 115200")

            ElseIf Num_Programma = 35001 And Protoc = MODBUS Then
                Me.ComboBaud.Items.Add("   1200")
                Me.ComboBaud.Items.Add("   2400")
                Me.ComboBaud.Items.Add("   4800")
                Me.ComboBaud.Items.Add("   9600")
                Me.ComboBaud.Items.Add("  19200")
                Me.ComboBaud.Items.Add("  38400")
                Me.ComboBaud.Items.Add("  57600")
                Me.ComboBaud.Items.Add(" 115200")

            Else
                ' The fallback covers DEVICENET and CANOPEN at 9600 on programs other than 11. For
                ' example, program 35001 under CANOPEN at 9600 gets 125, 250 and 500 here, not the
                ' nine-entry list.
                Me.ComboBaud.Items.Add("    125")
                Me.ComboBaud.Items.Add("    250")
                Me.ComboBaud.Items.Add("    500")
            End If
            ' DEVICENET never reaches the first branch or the 35001 branch, so it always gets a
            ' three-entry list, and indexes above 2 fall back to the first entry. These resets
            ' overwrite BaudCom2 itself, so the new value remains after this method returns.
            If Protoc = DEVICENET And BaudCom2 > 2 Then
                ' Worked case: DEVICENET with BaudCom2 = 3 becomes 0, and "125" is selected.
                BaudCom2 = 0
            End If
            ' The limit is the last index of the list just filled: 8 for the nine-entry list of
            ' programs 15 and 35001, less for program 18, other programs and 9600 baud.
            If Protoc = CANOPEN And BaudCom2 > Me.ComboBaud.Items.Count - 1 Then
                ' Worked case: CANOPEN on program 18 with BaudCom2 = 8 builds eight entries.
                ' Because 8 > 7, BaudCom2 becomes 0 and "20 K" is selected.
                BaudCom2 = 0
            End If
            ' Only DEVICENET and CANOPEN get their index clamped above. For program 11 with
            ' BaudCom2 = 5, this assignment throws on the three-entry list. The Catch then
            ' swallows the exception, so BaudCom2 keeps 5 and the combo shows nothing selected.
            Me.ComboBaud.SelectedIndex = BaudCom2
        Catch ex As Exception

        End Try

    End Sub

End Class
