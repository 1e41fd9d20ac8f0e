''' <summary>
''' Writes a firmware file (Intel HEX) into the device, which CalibrationForm has put in boot mode
''' with Go_Boot, over the same serial settings. Each record goes as a line of its own and the
''' device answers ACK when it takes it.
''' </summary>
Public Class Program

    Const ACK As Integer = 6

    ''' <summary>
    ''' Lingua POLACCO selects Polish, any other value English, as in Gestione_Lingua_JBOX.
    ''' </summary>
    Private Sub Program_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Variabili.Lingua = Variabili.POLACCO Then
            Me.FileButton.Text = "Plik..."
            Me.ProgramButton.Text = "Programuj"
            Variabili.Testo_NO_File = "Nie wybrano pliku!"
            Variabili.Testo_Program = "Programowanie..."
            Variabili.Testo_ErrACK = "Błąd: urządzenie nie potwierdziło rekordu!"
            Variabili.Testo_Completo = "Programowanie zakończone"
        Else
            Me.FileButton.Text = "File..."
            Me.ProgramButton.Text = "Program"
            Variabili.Testo_NO_File = "No file selected!"
            Variabili.Testo_Program = "Programming..."
            Variabili.Testo_ErrACK = "Error: the device did not acknowledge a record!"
            Variabili.Testo_Completo = "Programming complete"
        End If
        SerialPort1.PortName = Variabili.Porta_Seriale
        SerialPort1.BaudRate = Variabili.Baud_Rate
        SerialPort1.DataBits = Variabili.NByte
        SerialPort1.Parity = Variabili.Parity
        SerialPort1.StopBits = Variabili.StopBit
        SerialPort1.Handshake = Variabili.Hand_Shake
        SerialPort1.ReadTimeout = 2000
    End Sub

    Private Sub FileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileButton.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then FileName.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' Sends the file record by record; a record that is refused or not answered stops it with
    ''' Testo_ErrACK, and the device stays in boot mode for another try. At the end it goes back to
    ''' SelectCom.
    ''' </summary>
    Private Sub ProgramButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramButton.Click
        If Not IO.File.Exists(FileName.Text) Then
            Stato.Text = Variabili.Testo_NO_File
            Return
        End If
        Dim Righe = IO.File.ReadAllLines(FileName.Text)
        ProgressBar1.Maximum = Righe.Length
        ProgressBar1.Value = 0
        Stato.Text = Variabili.Testo_Program
        Try
            If SerialPort1.IsOpen = False Then SerialPort1.Open()
        Catch ex As Exception
            Stato.Text = Variabili.Testo_ErrPort
            Return
        End Try
        Try
            For Each Riga In Righe
                SerialPort1.Write(Riga & vbCrLf)
                If SerialPort1.ReadByte() <> ACK Then Exit For
                ProgressBar1.Value += 1
                Application.DoEvents()
            Next
        Catch ex As TimeoutException
        End Try
        SerialPort1.Close()
        If ProgressBar1.Value < Righe.Length Then
            Stato.Text = Variabili.Testo_ErrACK
            Return
        End If
        MsgBox(Variabili.Testo_Completo, MsgBoxStyle.Information, Me.Text)
        SelectCom.Show()
        SelectCom.Focus()
        Me.Close()
    End Sub

End Class
