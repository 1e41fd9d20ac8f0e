''' <summary>
''' The settings: each Set button posts its operation, Timer1_Tick sends it through Protocollo,
''' and the device stand-in reports the value back; the service dialog's fieldbus and counter reset.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub Set_channels_is_written_and_the_form_shows_the_new_count()
        Connected(Sub(calibration)
                      ' Enabled opens the settings panel and returns the same form, so the channel
                      ' box can be filled in one line. Restore in Connected puts four channels
                      ' back afterwards.
                      Enabled(calibration).TextChannel.Text = "6"
                      Operate(calibration.SetChButton)
                      Assert.True(Shown(Variabili.SaveCh_OK))
                      ReadBack(calibration)
                      ' ReadBack stops polling to read the settings, so numCanali_Read reflects
                      ' the device rather than the form.
                      Assert.Equal(6L, Variabili.numCanali_Read)
                      Assert.True(calibration.Peso6.Visible)
                      ' With six channels, the displays show through Peso6 and hide from Peso7 on.
                      Assert.False(calibration.Peso7.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Set_rate_filter_address_baud_and_format_reach_the_device()
        Connected(Sub(calibration)
                      ' Each combo's selected index is what the device reports back: rate 3, baud
                      ' 5 and format 2 are read back unchanged.
                      Enabled(calibration).ComboBoxRate.SelectedIndex = 3
                      Operate(calibration.RateButton)
                      calibration.TextBoxFilter.Text = "5"
                      Operate(calibration.FilterButton)
                      calibration.TextBoxAddr.Text = "17"
                      Operate(calibration.SetAddress)
                      calibration.ComboBaud.SelectedIndex = 5
                      ' Operate waits for each operation to finish before the next control is
                      ' changed, so Timer1_Tick never has two pending operations.
                      Operate(calibration.SetBaud)
                      calibration.ComboFormat.SelectedIndex = 2
                      Operate(calibration.SetFormat)
                      ReadBack(calibration)
                      Assert.Equal(3L, Variabili.OutputRate_Read)
                      Assert.Equal(5L, Variabili.FiltroDigit_Read)
                      Assert.Equal(17L, Variabili.Indirizzo_Read)
                      Assert.Equal(5L, Variabili.BaudCom2_Read)
                      Assert.Equal(2L, Variabili.FormatCom2_Read)
                      Assert.True(Shown(Variabili.SaveOutput) And Shown(Variabili.SaveFilter) And Shown(Variabili.SaveAddr) And Shown(Variabili.SalvaBaud))
                  End Sub)
    End Sub

    <Fact>
    Public Sub Set_division_changes_the_weights_display()
        Connected(Sub(calibration)
                      Enabled(calibration).ComboBoxVD.SelectedIndex = 9
                      Operate(calibration.ValDivButton)
                      Assert.True(Shown(Variabili.SaveDiv))
                      ' The set operation itself leaves val_div_Read at 9, with no ReadBack in
                      ' between.
                      Assert.Equal(9L, Variabili.val_div_Read)
                      ' With division index 9, the same 0.5 mV reading of 50000 shows with one
                      ' decimal place.
                      Assert.True(Pump(Function() calibration.Peso1.Text = "50000.0"))
                  End Sub)
    End Sub

    <Fact>
    Public Sub Set_compatibility_reaches_the_device()
        Connected(Sub(calibration)
                      Enabled(calibration).ComboBoxCmp.SelectedIndex = 2
                      Operate(calibration.SetPDT404)
                      Assert.True(Shown(Variabili.SetCompatib_OK))
                      ReadBack(calibration)
                      Assert.Equal(2L, Variabili.Compatib_Read)
                  End Sub)
    End Sub

    <Fact>
    Public Sub A_refused_address_puts_the_device_value_back_in_the_form()
        Connected(Sub(calibration)
                      ' The device refuses address 300.
                      Enabled(calibration).TextBoxAddr.Text = "300"
                      Operate(calibration.SetAddress)
                      ' The form takes the device's address 1 back, and no message box is raised.
                      Assert.Equal("1", calibration.TextBoxAddr.Text)
                      Assert.Empty(Messages)
                      ReadBack(calibration)
                      Assert.Equal(1L, Variabili.Indirizzo_Read)
                  End Sub)
    End Sub

    <Fact>
    Public Sub The_service_dialog_sets_the_fieldbus_and_the_baud_list_follows_it()
        Connected(Sub(calibration)
                      ' The device button in the service dialog switches the fieldbus; Restore
                      ' sets protocol 2 again afterwards.
                      InService(Sub(service) Operate(service.DeviceButt))
                      Assert.True(Shown(Variabili.SetProtoc_OK))
                      ReadBack(calibration)
                      Assert.Equal(1L, Variabili.Protoc_Read)
                      ' After the switch to protocol 1 the baud list starts at 125, and the
                      ' selection moves to the second entry.
                      Assert.Equal("    125", calibration.ComboBaud.Items(0))
                      Assert.Equal(1, calibration.ComboBaud.SelectedIndex)
                  End Sub)
    End Sub

    <Fact>
    Public Sub IP_and_mask_are_programmed_and_read_back_on_Ethernet_IP()
        Connected(Sub(calibration)
                      InService(Sub(service) Operate(service.Butt_Ethernet))
                      ' The Ethernet choice in the service dialog reveals the IP controls on the
                      ' calibration form once polling has run.
                      Assert.True(Pump(Function() calibration.Butt_ProgIP.Visible))
                      Dim boxes = {calibration.BoxIP1, calibration.BoxIP2, calibration.BoxIP3, calibration.BoxIP4, calibration.BoxMusk1, calibration.BoxMusk2, calibration.BoxMusk3, calibration.BoxMusk4}
                      Dim typed = {"10", "1", "2", "7", "255", "255", "0", "0"}
                      For part = 0 To 7
                          boxes(part).Text = typed(part)
                      Next
                      Operate(calibration.Butt_ProgIP)
                      Assert.True(Shown(Variabili.SalvaTCP), String.Join("|", Messages))
                      ' One box is changed locally so that a successful read must overwrite it
                      ' with the device's value.
                      calibration.BoxIP4.Text = "99"
                      Operate(calibration.Butt_ReadIP)
                      Assert.True(Shown(Variabili.ReadTCP))
                      Assert.Equal(typed, boxes.Select(Function(box) box.Text).ToArray())
                      ' A mask part of 256 is outside 0–255, so programming fails with
                      ' ErrorSalvaTCP.
                      calibration.BoxMusk1.Text = "256"
                      Operate(calibration.Butt_ProgIP)
                      Assert.True(Shown(Variabili.ErrorSalvaTCP))
                  End Sub)
    End Sub

    <Fact>
    Public Sub Data_area_dimensions_are_programmed_and_read_back()
        Connected(Sub(calibration)
                      InService(Sub(service) Operate(service.Butt_Ethernet))
                      Assert.True(Pump(Function() calibration.Butt_Prog_Area.Visible))
                      calibration.ComboIN_Area.SelectedIndex = 3
                      calibration.ComboOUT_Area.SelectedIndex = 1
                      Operate(calibration.Butt_Prog_Area)
                      ' Both combos are reset locally so that the read-back must restore indexes 3
                      ' and 1 from the device.
                      calibration.ComboIN_Area.SelectedIndex = 0
                      calibration.ComboOUT_Area.SelectedIndex = 0
                      Operate(calibration.Butt_Read_Area)
                      ' The message list is passed as the failure text, so a failed assert shows
                      ' every box that appeared.
                      Assert.True(Shown(Variabili.ReadDim), String.Join("|", Messages))
                      Assert.Equal(3, calibration.ComboIN_Area.SelectedIndex)
                      Assert.Equal(1, calibration.ComboOUT_Area.SelectedIndex)
                  End Sub)
    End Sub

    <Fact>
    Public Sub The_service_dialog_resets_the_saves_counter_after_its_question()
        Connected(Sub(calibration)
                      ' Between stops Timer1 so that Save_Dati can talk to the device without a
                      ' poll in between. This save raises the counter from 0 to 1.
                      Assert.True(Between(calibration, Function(port, tick) Protocollo.Save_Dati(port, tick)))
                      Assert.True(Pump(Function() calibration.TextBoxMem.Text = "Saves performed: 1"))
                      ' The reset first asks AzzeraCont. Ui's dialog timer answers Yes, and the
                      ' device then confirms with Azzerato.
                      InService(Sub(service) Operate(service.Button_Reset))
                      Assert.True(Shown(Variabili.AzzeraCont) And Shown(Variabili.Azzerato))
                      Assert.True(Pump(Function() calibration.TextBoxMem.Text = "Saves performed: 0"))
                  End Sub)
    End Sub

End Class
