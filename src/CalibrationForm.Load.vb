' On load the form applies an optional customer palette, waits, configures and opens SerialPort1,
' reads the instrument's version string to choose Variabili.Num_Programma and Num_Release, fills
' the combo boxes, reads the settings and restarts Timer1. State passes between steps through
' fields of Variabili, and every Protocollo call shares SerialPort1 and Timer2. Timer1 is stopped
' before the port is touched and restarted at the end. A WMI watcher on USB controller devices is
' started first and reports only operation events that are neither creation nor deletion, and the
' port is closed when the form closes.
Imports System.Management
Imports System.Text
Imports System.Threading.Thread


Partial Public Class CalibrationForm

    Inherits System.Windows.Forms.Form


#Region "UsbEvent"

    ''' <summary>
    ''' Builds a WQL event query on root\CIMV2 and starts _deviceWatcher with USBEvent attached.
    ''' ManagementEventWatcher raises EventArrived on a thread other than the UI thread, so USBEvent
    ''' does not run on the form's thread.
    ''' </summary>
    Private Sub AddUSBHandler()
        Dim scope As New ManagementScope("root\CIMV2")
        scope.Options.EnablePrivileges = True
        Try

            Dim q As New WqlEventQuery()
            q.EventClassName = "__InstanceOperationEvent"
            ' WMI polls for these instance events at this interval, so a change can be reported up
            ' to about one second after it happens.
            q.WithinInterval = New TimeSpan(0, 0, 1)
            q.Condition = "TargetInstance ISA 'Win32_USBControllerdevice'"
            _deviceWatcher = New ManagementEventWatcher(scope, q)

            ' Register async. event handler.
            AddHandler _deviceWatcher.EventArrived, AddressOf USBEvent
            _deviceWatcher.Start()
        Catch e As Exception
            MessageBox.Show(e.Message)
            ' The watcher may still be Nothing if the exception came before it was built, so Stop
            ' is only called when it exists.
            If _deviceWatcher IsNot Nothing Then _deviceWatcher.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' __InstanceOperationEvent also delivers its subclasses, so plugging in and unplugging
    ''' (creation and deletion) are ignored here. Any other subclass, such as a modification event,
    ''' shows its class name in a message box.
    ''' </summary>
    Public Sub USBEvent(ByVal sender As Object, ByVal e As EventArrivedEventArgs)
        If e.NewEvent.ClassPath.ClassName <> "__InstanceCreationEvent" AndAlso
           e.NewEvent.ClassPath.ClassName <> "__InstanceDeletionEvent" Then
            MsgBox(e.NewEvent.ClassPath.ClassName)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Any exception from Close is swallowed, so a port problem can never stop the form from
    ''' closing.
    ''' </summary>
    Private Sub CalibrationForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            SerialPort1.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Theming happens outside the Try, so an exception there leaves Load before the port is set
    ''' up. Everything after Timer1.Stop is inside the Try, and any failure there falls to the
    ''' Catch.
    ''' </summary>
    Private Sub CalibrationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddUSBHandler()
        Gestione_Lingua_JBOX()
        ' A non-zero color_cliente turns on the palette. Each Colori entry's C1, C2 and C3 become
        ' the red, green and blue of FromArgb and must each be 0 to 255, or FromArgb throws
        ' ArgumentException. Entry 0 is used for backgrounds, 1 for TableLayoutPanel3 and the
        ' DeadCal, Datasheet and SaveCal controls, 2 for buttons, and 3 for TableLayoutPanel3's
        ' text.
        If Variabili.color_cliente <> 0 Then
            Me.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)
            TableLayoutPanel3.BackColor = Color.FromArgb(Variabili.Colori(1).C1, Variabili.Colori(1).C2, Variabili.Colori(1).C3)
            TableLayoutPanel3.ForeColor = Color.FromArgb(Variabili.Colori(3).C1, Variabili.Colori(3).C2, Variabili.Colori(3).C3)
            TableLayoutPanel5.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            TableLayoutPanel6.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)
            PanelSettings.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)

            JBOX.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            JBOX.Text = Variabili.nome_strumento
            ' If nome_strumento is "X", for example, the form's Name becomes "FrmX" and its
            ' caption "X".
            Me.Name = "Frm" & Variabili.nome_strumento
            Me.Text = Variabili.nome_strumento

            Version.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            DeadCal.BackColor = Color.FromArgb(Variabili.Colori(1).C1, Variabili.Colori(1).C2, Variabili.Colori(1).C3)
            Datasheet.BackColor = Color.FromArgb(Variabili.Colori(1).C1, Variabili.Colori(1).C2, Variabili.Colori(1).C3)
            SaveCal.BackColor = Color.FromArgb(Variabili.Colori(1).C1, Variabili.Colori(1).C2, Variabili.Colori(1).C3)


            Peso1.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)
            Peso2.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)
            Peso3.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)
            Peso4.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)
            Peso5.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)
            Peso6.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)
            Peso7.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)
            Peso8.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)
            PesoTotale.BackColor = Color.FromArgb(Variabili.Colori(0).C1, Variabili.Colori(0).C2, Variabili.Colori(0).C3)
            ' The weight labels always get white text, whatever the palette is.
            Weight1.ForeColor = Color.White
            Weight2.ForeColor = Color.White
            Weight3.ForeColor = Color.White
            Weight4.ForeColor = Color.White
            Weight5.ForeColor = Color.White
            Weight6.ForeColor = Color.White
            Weight7.ForeColor = Color.White
            Weight8.ForeColor = Color.White
            WeightTot.ForeColor = Color.White

            TextBoxMem.ForeColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            SetChButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            RateButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            FilterButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            ValDivButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            DelayButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            SetAddress.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            SetPDT404.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            Butt_Read_Area.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            Butt_ReadIP.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            Butt_Prog_Area.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            Butt_ProgIP.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            SetFormat.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            SetBaud.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            DefaultCalButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)

            CalButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            LoadButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            SaveButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            SalvaButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            BootButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            FineButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            EnableButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            FSbutton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            Zero_button.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            ZeroFSButt.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            DisconnectButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)

            EscButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
            SaveEscButton.BackColor = Color.FromArgb(Variabili.Colori(2).C1, Variabili.Colori(2).C2, Variabili.Colori(2).C3)
        End If


        ' First holds the full version reply, then only the six characters used for model
        ' matching.
        Dim Data_Version_text As String
        Try

            ' Timer1 is held stopped during the start-up wait and exchange on the port, so no
            ' poll runs on the port before it is set. It is restarted on both the success path
            ' and the Catch path.
            Timer1.Stop()
            ' The loop exits only once timeout_com is set to zero by code that runs during
            ' DoEvents while Timer2 is running. The UI stays responsive during the wait.
            Variabili.timeout_com = 3
            Timer2.Start()
            Do While Variabili.timeout_com <> 0
                Application.DoEvents()
            Loop
            Timer2.Stop()
            'COM SETTINGS
            SerialPort1.PortName = Variabili.Porta_Seriale
            SerialPort1.BaudRate = Variabili.Baud_Rate
            SerialPort1.DataBits = Variabili.NByte
            SerialPort1.Parity = Variabili.Parity
            SerialPort1.StopBits = Variabili.StopBit
            SerialPort1.Handshake = Variabili.Hand_Shake
            ' Code page 1252 is a single-byte encoding, so each character sent or read maps to
            ' exactly one byte on the line.
            SerialPort1.Encoding = System.Text.Encoding.GetEncoding(1252)


            ' Open throws InvalidOperationException on a port that is already open, so it is
            ' called only when the port is closed.
            If SerialPort1.IsOpen = False Then
                SerialPort1.Open()
            End If
            ' Reset so that a version matching none of the checks below leaves the program number
            ' at 0.
            Variabili.Num_Programma = 0
            Data_Version_text = Protocollo.Leggi_versione(SerialPort1, Timer2)

            Variabili.Versione_text = Data_Version_text

            ' Mid is 1-based, so this takes characters 2 to 7. A reply "xPDT419abc" gives
            ' "PDT419".
            Data_Version_text = Mid(Variabili.Versione_text, 2, 6)

            ' These are exact, case-sensitive matches and no two can hit at once. 415 gives 15,
            ' 409, 417 and 418 give 18, 419 gives 19, 411 gives 11, and anything else keeps 0.
            If String.Compare(Data_Version_text, "PDT415") = 0 Then
                Variabili.Num_Programma = 15
            End If
            If String.Compare(Data_Version_text, "PDT409") = 0 Then
                Variabili.Num_Programma = 18
            End If
            If String.Compare(Data_Version_text, "PDT417") = 0 Then
                Variabili.Num_Programma = 18
            End If
            If String.Compare(Data_Version_text, "PDT418") = 0 Then
                Variabili.Num_Programma = 18
            End If
            If String.Compare(Data_Version_text, "PDT419") = 0 Then
                Variabili.Num_Programma = 19
            End If
            If String.Compare(Data_Version_text, "PDT411") = 0 Then
                Variabili.Num_Programma = 11
            End If
            ' Num_Release is set only inside the 35001 branch, so every other model ends with 0.
            Variabili.Num_Release = 0
            ' A match on the first four characters of Stringa_P35001 makes the program 35001 and
            ' overrides any value set above. The release is then chosen from a six-character
            ' match.
            If (String.Compare(Data_Version_text, 0, Variabili.Stringa_P35001, 0, 4) = 0) Then

                Variabili.Num_Programma = 35001
                If (String.Compare(Data_Version_text, 0, Variabili.Stringa_P35001, 0, 6) = 0) Then
                    ' On a full six-character match, the release is the last three characters of
                    ' the full reply, so "...012" gives 12. A reply shorter than three characters,
                    ' or a non-numeric tail, throws and ends in the Catch.
                    Variabili.Num_Release = CInt(Variabili.Versione_text.Substring(Variabili.Versione_text.Length - 3))

                    Compatibilita.Visible = True
                    ComboBoxCmp.Visible = True
                    SetPDT404.Visible = True
                ElseIf (String.Compare(Data_Version_text, 0, Variabili.Stringa_P35004, 0, 4) = 0) Then
                    Variabili.Num_Release = 4
                    Compatibilita.Visible = True
                    ComboBoxCmp.Visible = True
                    SetPDT404.Visible = True
                Else
                    Compatibilita.Visible = False
                    ComboBoxCmp.Visible = False
                    SetPDT404.Visible = False
                End If

            End If
            ' Substring needs a reply of at least 10 characters. A shorter one throws
            ' ArgumentOutOfRangeException, so the combos are never filled and the Catch runs.
            Version.Text = Variabili.TestoVersion & Variabili.nome_programma & Variabili.Versione_text.Substring(Variabili.Versione_text.Length - 10)
            ComboBoxRate.Items.Add("    50 Hz")
            ComboBoxRate.Items.Add("   100 Hz")
            ' At 9600 baud only 50 and 100 Hz are offered, so the number of items in ComboBoxRate
            ' depends on the configured baud rate.
            If (Variabili.Baud_Rate <> Variabili.BAUD_9600) Then
                ComboBoxRate.Items.Add("   200 Hz")
                ComboBoxRate.Items.Add("   400 Hz")
                ComboBoxRate.Items.Add("   800 Hz")

            End If
            ComboBoxVD.Items.Add("   0.0001")
            ComboBoxVD.Items.Add("   0.0002")
            ComboBoxVD.Items.Add("   0.0005")
            ComboBoxVD.Items.Add("    0.001")
            ComboBoxVD.Items.Add("    0.002")
            ComboBoxVD.Items.Add("    0.005")
            ComboBoxVD.Items.Add("     0.01")
            ComboBoxVD.Items.Add("     0.02")
            ComboBoxVD.Items.Add("     0.05")
            ComboBoxVD.Items.Add("     0.1")
            ComboBoxVD.Items.Add("     0.2")
            ComboBoxVD.Items.Add("     0.5")
            ComboBoxVD.Items.Add("       1")
            ComboBoxVD.Items.Add("       2")
            ComboBoxVD.Items.Add("       5")
            ComboBoxVD.Items.Add("      10")
            ComboBoxVD.Items.Add("      20")
            ComboBoxVD.Items.Add("      50")

            ComboBoxCh.Items.Add("                        1")
            ComboBoxCh.Items.Add("                        2")
            ComboBoxCh.Items.Add("                        3")
            ComboBoxCh.Items.Add("                        4")
            ComboBoxCh.Items.Add("                        5")
            ComboBoxCh.Items.Add("                        6")
            ComboBoxCh.Items.Add("                        7")
            ComboBoxCh.Items.Add("                        8")
            ' "All" sits at index 8, after the eight single channels at indices 0 to 7.
            ComboBoxCh.Items.Add("                      All")

            ' These choices only matter on the 35001 paths where ComboBoxCmp is made visible.
            ComboBoxCmp.Items.Add("Continua")
            ComboBoxCmp.Items.Add("PDT404")
            ComboBoxCmp.Items.Add("PDT409")


            ComboFormat.Items.Add("8/N/1")
            ComboFormat.Items.Add("8/N/2")
            ComboFormat.Items.Add("8/E/1")
            ComboFormat.Items.Add("8/O/1")

            ' The port is opened again only if it has been closed since the first open, which
            ' would otherwise make the next read fail.
            If (SerialPort1.IsOpen = False) Then
                SerialPort1.Open()
            End If

            ' The settings read is tried a second time only if the first returns False, and the
            ' result of that retry is not checked. The format is read only for program 35001.
            If (Protocollo.Leggi_dati_imp(SerialPort1, Timer2) = True) Then
                If (Variabili.Num_Programma = 35001) Then
                    Protocollo.Leggi_Format(SerialPort1, Timer2)
                End If

                Init_Valori()

            Else
                Protocollo.Leggi_dati_imp(SerialPort1, Timer2)

            End If

            ' Runs whether or not the settings read succeeded, so after a successful read
            ' Init_Valori has run twice.
            Init_Valori()
            Init_combo_BaudRate()
            ComboBoxVisual.SelectedIndex = 0
            ' The read mode is set to gross weight before Timer1 is restarted, so polling resumes
            ' with a defined operation.
            Variabili.flag_leggi_dati = Variabili.PESO_LORDO
            Variabili.flag_operazione = Variabili.LEGGI_PESO
            Timer1.Start()

        Catch
            ' Any failure from the wait onward, such as a port that will not open or a short
            ' version reply, skips the rest of the setup without a message. Only Timer1 is
            ' restarted, and the combos may be left partly filled.
            Timer1.Start()
        End Try
    End Sub


End Class
