Public Class SelectCom

    ''' <summary>
    ''' Reads the language that the LANGUAGE menu saved beside the program (English when there is
    ''' none) and lists the serial ports; a port name may also be typed.
    ''' </summary>
    Private Sub SelectCom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Variabili.Lingua = Variabili.INGLESE
        Try
            If My.Computer.FileSystem.ReadAllText(Application.StartupPath + "\Lingua.txt") = "POLACCO" Then Variabili.Lingua = Variabili.POLACCO
        Catch ex As Exception
        End Try
        ComboPort.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        If ComboPort.Items.Count > 0 Then ComboPort.SelectedIndex = 0
        ComboBaud.Items.AddRange(New Object() {Variabili.BAUD_9600, Variabili.BAUD_38400, Variabili.BAUD_115200})
        ComboBaud.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Sets the port and the names that CalibrationForm reads, then opens it. This window stays
    ''' open behind it.
    ''' </summary>
    Private Sub ConnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectButton.Click
        Variabili.Porta_Seriale = ComboPort.Text
        Variabili.Baud_Rate = ComboBaud.SelectedItem
        Variabili.Connessione_Baud = Variabili.Baud_Rate
        Variabili.NByte = 8
        Variabili.Parity = IO.Ports.Parity.None
        Variabili.StopBit = IO.Ports.StopBits.One
        Variabili.Hand_Shake = IO.Ports.Handshake.None
        Variabili.nome_programma = "PWIN02 "
        Variabili.nome_strumento = "NBOX"
        Variabili.Stringa_P35001 = "P35001"
        Variabili.Stringa_P35004 = "P35004"
        ' A pending operation of an earlier connection must not run on the new one.
        Variabili.flag_operazione = Variabili.LEGGI_PESO
        CalibrationForm.Show()
    End Sub

End Class
