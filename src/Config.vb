''' <summary>
''' A settings form opened beside CalibrationForm for picking the fieldbus protocol and asking for
''' zero or span saves on channels 1 to 8. No handler here talks to the device; each one only writes
''' the shared values flag_operazione, Protoc and SelectChannel. On load the form positions itself,
''' colours its controls and shows the protocol buttons that fit Num_Programma and Connessione_Baud.
''' A protocol click stores Protoc and then calls CalibrationForm.Set_Baud_Layer, while
''' Color_Protocoll marks the current Protoc in red.
''' </summary>
Public Class Config


    ''' <summary>
    ''' Places the form's right edge on CalibrationForm's right edge, top aligned: with Left 100,
    ''' Width 800 and this form 300 wide, X = 100 + 800 - 300 = 600.
    ''' </summary>
    Private Sub Config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'SET LOCATION
        Me.Location = New System.Drawing.Point(CalibrationForm.Left + CalibrationForm.Width - Me.Width, CalibrationForm.Top)
        ' Colours every protocol button, visible or not, so hiding one later does not disturb the
        ' red marking.
        Color_Protocoll()


        'enable disable button checking codes

        If Num_Programma = 19 Then
            ' When Num_Programma is 19, Profibus, DeviceNet and CANopen are hidden and Modbus
            ' shows together with the Profinet, Ethernet IP and EtherCAT buttons; 0 and 1 convert
            ' to False and True.
            Me.ProfibusButt.Visible = 0
            Me.DeviceButt.Visible = 0
            Me.CanopenButt.Visible = 0

            Me.Modbusbutt.Visible = 1


            Me.LabelProtoc.Visible = 1
            Me.Butt_Profinet.Visible = 1
            Me.Butt_Ethernet.Visible = 1
            Me.Butt_Ethercat.Visible = 1
        Else
            ' At 9600 baud the four classic buttons and the label are hidden, but Profinet,
            ' Ethernet IP and EtherCAT are not touched in this branch, so they keep their designer
            ' visibility.
            If Connessione_Baud = BAUD_9600 Then
                Me.ProfibusButt.Visible = 0
                Me.DeviceButt.Visible = 0
                Me.Modbusbutt.Visible = 0
                Me.CanopenButt.Visible = 0
                Me.LabelProtoc.Visible = 0

            Else
                Me.ProfibusButt.Visible = 1
                Me.DeviceButt.Visible = 1
                Me.Modbusbutt.Visible = 1
                Me.CanopenButt.Visible = 1
                Me.LabelProtoc.Visible = 1
            End If
        End If


        'COLORS
        If color_cliente <> 0 Then

            ' With a nonzero color_cliente, palette entry 0 colours the panel, entry 1 the labels
            ' and entry 2 the buttons.
            Panel.BackColor = Color.FromArgb(Colori(0).C1, Colori(0).C2, Colori(0).C3)

            LabelProtoc.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
            Label15.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)

            Button_Reset.BackColor = Color.FromArgb(Colori(2).C1, Colori(2).C2, Colori(2).C3)
            ProfibusButt.BackColor = Color.FromArgb(Colori(2).C1, Colori(2).C2, Colori(2).C3)
            DeviceButt.BackColor = Color.FromArgb(Colori(2).C1, Colori(2).C2, Colori(2).C3)
            Butt_Profinet.BackColor = Color.FromArgb(Colori(2).C1, Colori(2).C2, Colori(2).C3)
            Modbusbutt.BackColor = Color.FromArgb(Colori(2).C1, Colori(2).C2, Colori(2).C3)
            CanopenButt.BackColor = Color.FromArgb(Colori(2).C1, Colori(2).C2, Colori(2).C3)
            Butt_Ethercat.BackColor = Color.FromArgb(Colori(2).C1, Colori(2).C2, Colori(2).C3)
            Butt_Ethernet.BackColor = Color.FromArgb(Colori(2).C1, Colori(2).C2, Colori(2).C3)

            SaveCloseButton.BackColor = Color.FromArgb(Colori(2).C1, Colori(2).C2, Colori(2).C3)
        End If


        ' The zero and span buttons get palette entry 1 whatever color_cliente is, which also
        ' undoes the Gainsboro set by earlier clicks each time the form loads.
        ButtonZero1.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonZero2.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonZero3.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonZero4.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonZero5.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonZero6.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonZero7.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonZero8.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)

        ButtonSpan1.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonSpan2.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonSpan3.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonSpan4.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonSpan5.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonSpan6.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonSpan7.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)
        ButtonSpan8.BackColor = Color.FromArgb(Colori(1).C1, Colori(1).C2, Colori(1).C3)



    End Sub

    Private Sub SaveCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCloseButton.Click
        ' Only stores the save request before closing; the form itself writes nothing.
        flag_operazione = SAVE_ZERO_SPAN
        Me.Close()
    End Sub

    Private Sub Button_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Reset.Click
        ' Answering No leaves flag_operazione as it was.
        If MsgBox(AzzeraCont, MsgBoxStyle.YesNo + vbCritical, "") = MsgBoxResult.Yes Then

            flag_operazione = AZZERA_CONTATORE

        End If
    End Sub

    Private Sub Fieldbus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfibusButt.Click, DeviceButt.Click, Modbusbutt.Click, CanopenButt.Click, Butt_Profinet.Click, Butt_Ethernet.Click, Butt_Ethercat.Click
        ' Matching uses the button caption, so a caption that matches no case leaves Protoc and
        ' flag_operazione unchanged.
        Select Case DirectCast(sender, Button).Text
            Case "Profibus"
                Protoc = PROFIBUS
                flag_operazione = SET_PROTOCOLLO

            Case "Devicenet"
                Protoc = DEVICENET
                flag_operazione = SET_PROTOCOLLO

            Case "Modbus"
                Protoc = MODBUS
                flag_operazione = SET_PROTOCOLLO

            Case "Canopen"
                Protoc = CANOPEN
                flag_operazione = SET_PROTOCOLLO

            Case "Profinet"
                Protoc = PROFINET
                flag_operazione = SET_PROTOCOLLO

            Case "Ethernet IP"
                Protoc = ETHERNET_IP
                flag_operazione = SET_PROTOCOLLO

            Case "EtherCAT"
                Protoc = ETHERCAT
                flag_operazione = SET_PROTOCOLLO

        End Select

        ' Runs after every click, including one whose caption matched no case.
        CalibrationForm.Set_Baud_Layer()

    End Sub

    Private Sub Zero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZero1.Click, ButtonZero2.Click, ButtonZero3.Click, ButtonZero4.Click, ButtonZero5.Click, ButtonZero6.Click, ButtonZero7.Click, ButtonZero8.Click
        Dim buttonName As String = DirectCast(sender, Button).Name


        ' Greys the clicked button as a mark that it was pressed, until the next load restores
        ' palette entry 1.
        DirectCast(sender, Button).BackColor = Color.Gainsboro

        ' The channel is the last character of the control name, so "ButtonZero3" gives 3; Val
        ' returns a Double, and a two-digit suffix would yield only its last digit.
        SelectChannel = Val(buttonName.Substring(buttonName.Length - 1))
        flag_operazione = SAVE_ZERO

    End Sub

    Private Sub Span_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpan1.Click, ButtonSpan2.Click, ButtonSpan3.Click, ButtonSpan4.Click, ButtonSpan5.Click, ButtonSpan6.Click, ButtonSpan7.Click, ButtonSpan8.Click
        Dim buttonName As String = DirectCast(sender, Button).Name
        DirectCast(sender, Button).BackColor = Color.Gainsboro
        ' Same channel rule as the zero buttons: "ButtonSpan8" gives 8.
        SelectChannel = Val(buttonName.Substring(buttonName.Length - 1))
        flag_operazione = SAVE_SPAN
    End Sub

    ''' <summary>
    ''' Public so that other code can refresh the marking after Protoc changes; any exception raised
    ''' while colouring is caught and ignored.
    ''' </summary>
    Public Sub Color_Protocoll()

        Try

            ' Resetting all seven buttons to white first leaves at most one button red after the
            ' checks below.
            ProfibusButt.ForeColor = Color.White
            DeviceButt.ForeColor = Color.White
            Modbusbutt.ForeColor = Color.White
            CanopenButt.ForeColor = Color.White

            Butt_Profinet.ForeColor = Color.White
            Butt_Ethernet.ForeColor = Color.White
            Butt_Ethercat.ForeColor = Color.White


            ' A Protoc outside PROFIBUS to ETHERCAT leaves every button white.
            If Protoc = PROFIBUS Then ProfibusButt.ForeColor = Color.Red
            If Protoc = DEVICENET Then DeviceButt.ForeColor = Color.Red
            If Protoc = MODBUS Then Modbusbutt.ForeColor = Color.Red
            If Protoc = CANOPEN Then CanopenButt.ForeColor = Color.Red

            If Protoc = PROFINET Then Butt_Profinet.ForeColor = Color.Red
            If Protoc = ETHERNET_IP Then Butt_Ethernet.ForeColor = Color.Red
            If Protoc = ETHERCAT Then Butt_Ethercat.ForeColor = Color.Red

        Catch ex As Exception
        End Try


    End Sub

    Private Sub LabelProtoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProtoc.Click

    End Sub

    Private Sub Butt_Ethercat_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Butt_Ethercat.MouseMove

    End Sub

    Private Sub Panel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel.Paint

    End Sub
End Class
