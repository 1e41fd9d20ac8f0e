''' <summary>
''' Reading, through SelectCom and CalibrationForm as a user joins them, against the
''' junction box stand-in (model P35001, release 12, four channels, division 1; PDT411 on a
''' second port).
''' </summary>
Public Class ReadingTests

    <Fact>
    Public Sub Connecting_reads_the_model_and_the_settings()
        Connected(Sub(calibration)
                      Assert.Equal(35001, Variabili.Num_Programma)
                      Assert.Equal(12, Variabili.Num_Release)
                      Assert.EndsWith("P35001 012", calibration.Version.Text)
                      Assert.True(calibration.SetPDT404.Visible)
                      Assert.Equal(" 4", calibration.TextChannel.Text)
                      Assert.Equal("       1", calibration.ComboBoxVD.Text)
                      ' With four channels read, Peso4 is the last channel display shown; Peso5
                      ' and the ones after it stay hidden.
                      Assert.True(calibration.Peso4.Visible)
                      Assert.False(calibration.Peso5.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Another_model_gets_its_own_program_number_and_controls()
        Connected(Sub(calibration)
                      Assert.Equal(11, Variabili.Num_Programma)
                      Assert.Equal(0, Variabili.Num_Release)
                      Assert.False(calibration.SetPDT404.Visible)
                      Assert.True(calibration.ComboBaud.Visible)
                      Assert.Equal(3, calibration.ComboBaud.Items.Count)
                  End Sub, OtherModelPort)
    End Sub

    <Fact>
    Public Sub A_poll_shows_the_weights_and_overload_in_red()
        SetInput("0.5", "1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      ' At division 1 each millivolt shows as 100000: 0.5 gives 50000, 2.0 gives
                      ' 200000, and the total of 0.5+1.0+1.5+2.0 = 5.0 gives 500000.
                      Assert.True(Pump(Function() calibration.PesoTotale.Text = "500000"))
                      Assert.Equal("50000", calibration.Peso1.Text)
                      Assert.Equal("200000", calibration.Peso4.Text)
                      SetInput("0.5", "5.0", "1.5", "2.0")
                      ' Raising channel 2 to 5.0 mV overloads it. Only that display turns red with
                      ' O-L, while channel 1 stays white.
                      Assert.True(Pump(Function() calibration.Peso2.Text = "   O-L  "))
                      Assert.Equal(Color.Red, calibration.Peso2.ForeColor)
                      Assert.Equal(Color.White, calibration.Peso1.ForeColor)
                      ' An overloaded channel also turns the total into O-L in red.
                      Assert.True(Pump(Function() calibration.PesoTotale.Text = "   O-L  "))
                      Assert.Equal(Color.Red, calibration.PesoTotale.ForeColor)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Polling_goes_on_once_a_port_that_would_not_open_is_back()
        SetInput("0.5", "1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      Dim ticks = 0
                      ' Counting Timer1 ticks shows whether polling keeps running while the port
                      ' cannot be opened.
                      Dim counter As EventHandler = Sub() ticks += 1
                      AddHandler calibration.Timer1.Tick, counter
                      calibration.SerialPort1.PortName = DevicePort & ".unplugged"
                      Try
                          ' Two ticks after the port name points nowhere prove that a failed open
                          ' does not stop the timer.
                          Assert.True(Pump(Function() ticks >= 2), "polling stopped at the port that would not open")
                      Finally
                          RemoveHandler calibration.Timer1.Tick, counter
                          ' The real port name is put back in Finally even when the assert fails,
                          ' so the cleanup in Connected can still reach the device.
                          calibration.SerialPort1.PortName = DevicePort
                      End Try
                      SetInput("0.7", "1.0", "1.5", "2.0")
                      ' A new reading of 0.7 mV showing as 70000 proves that polling picked up
                      ' again on the restored port. The current text is passed as the failure
                      ' message.
                      Assert.True(Pump(Function() calibration.Peso1.Text = "70000"), calibration.Peso1.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Points_and_millivolt_modes_show_the_input_and_millivolt_hides_the_total()
        SetInput("0.5", "-1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      calibration.ComboBoxVisual.SelectedIndex = 1
                      ' In points mode 0.5 mV shows as 1000000, which is 2000000 per millivolt.
                      ' The total of 1000000 − 2000000 + 3000000 + 4000000 is 6000000.
                      Assert.True(Pump(Function() calibration.Peso1.Text = "1000000"))
                      Assert.Equal("Points 1", calibration.Weight1.Text)
                      Assert.True(Pump(Function() calibration.PesoTotale.Text = "6000000"))
                      calibration.ComboBoxVisual.SelectedIndex = 2
                      ' Millivolt mode shows each input with four decimals, including the sign,
                      ' and hides the total.
                      Assert.True(Pump(Function() calibration.Peso2.Text = "-1.0000"))
                      Assert.Equal("0.5000", calibration.Peso1.Text)
                      Assert.False(calibration.PesoTotale.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub No_answer_shows_error_in_red()
        ' Nothing answers on SilentPort, so Connected skips restoring the device for it.
        Connected(Sub(calibration)
                      Assert.True(Shown(Variabili.Testo_ErrCom))
                      Assert.Equal("ERROR", calibration.Peso1.Text)
                      ' Peso8 turns red as well, although only four channels were ever read.
                      Assert.Equal(Color.Red, calibration.Peso8.ForeColor)
                  End Sub, SilentPort)
    End Sub

    <Fact>
    Public Sub The_saves_counter_shows_under_the_readings()
        Connected(Sub(calibration)
                      Assert.True(Pump(Function() calibration.TextBoxMem.Text = "Saves performed: 0"))
                  End Sub)
    End Sub

    <Fact>
    Public Sub Save_data_logs_a_header_and_a_line_a_poll()
        Dim log = Path.Combine(Path.GetTempPath(), "pwin02-log.csv")
        ' The log is deleted first so the line counts below start from this run.
        File.Delete(log)
        SetInput("0.5", "1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      ' FileAnswer is set before the click so that the save dialog opened by the
                      ' click receives the log path.
                      FileAnswer = log
                      calibration.SaveButton.PerformClick()
                      Assert.Equal("Stop Saving", calibration.SaveButton.Text)
                      Assert.True(Pump(Function() File.ReadAllLines(log).Length >= 5))
                      calibration.SaveButton.PerformClick()
                      Dim lines = File.ReadAllLines(log)
                      Assert.StartsWith("Index;Channel 1;", lines(0))
                      ' The first data line is two lines below the header. It holds the four
                      ' channel values, then four empty columns for channels 5 to 8, then the
                      ' total.
                      Assert.StartsWith(" 1;50000;100000;150000;200000;;;;;500000;", lines(2))
                      Assert.StartsWith(" 2;", lines(3))
                      Dim count = File.ReadAllLines(log).Length
                      ' Pump with a condition that never holds just lets messages run for one
                      ' second. An unchanged line count afterwards shows that logging stopped.
                      Pump(Function() False, 1)
                      Assert.Equal(count, File.ReadAllLines(log).Length)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Enable_shows_the_set_buttons_and_disable_reloads_the_device_values()
        Connected(Sub(calibration)
                      calibration.EnableButton.PerformClick()
                      Assert.True(calibration.SetChButton.Visible)
                      Assert.True(calibration.TabTaratura.Visible)
                      Assert.False(calibration.ZeroFSButt.Visible)
                      Assert.Equal("Disable Setting Pannel", calibration.EnableButton.Text)
                      ' This edit is never sent to the device, so disabling the panel discards it
                      ' and reloads the device's " 4".
                      calibration.TextChannel.Text = "7"
                      calibration.EnableButton.PerformClick()
                      Assert.False(calibration.SetChButton.Visible)
                      Assert.False(calibration.TabTaratura.Visible)
                      Assert.Equal(" 4", calibration.TextChannel.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Set_delay_sets_the_poll_interval()
        Connected(Sub(calibration)
                      calibration.TextBoxDelay.Text = "450"
                      calibration.DelayButton.PerformClick()
                      Assert.Equal(450, calibration.Timer1.Interval)
                      ' Text that is not a number is rejected. The interval keeps 450, and the box
                      ' is rewritten with the device's formatting, including the leading space.
                      calibration.TextBoxDelay.Text = "abc"
                      calibration.DelayButton.PerformClick()
                      Assert.Equal(450, calibration.Timer1.Interval)
                      Assert.Equal(" 450", calibration.TextBoxDelay.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Disconnect_blanks_the_displays_and_connect_resumes_polling()
        Connected(Sub(calibration)
                      calibration.DisconnectButton.PerformClick()
                      ' Disconnecting writes eight spaces into each display.
                      Assert.True(Pump(Function() calibration.Peso1.Text = "        "))
                      Assert.Equal("Connect", calibration.DisconnectButton.Text)
                      ' After another second the displays are still blank, which shows that no
                      ' poll ran while disconnected.
                      Pump(Function() False, 1)
                      Assert.Equal("        ", calibration.Peso1.Text)
                      ' The same button, now captioned Connect, resumes polling. Channel 1 shows
                      ' 50000 for the 0.5 mV input that Leave writes after each test.
                      calibration.DisconnectButton.PerformClick()
                      Assert.True(Pump(Function() calibration.Peso1.Text = "50000"))
                  End Sub)
    End Sub

    <Fact>
    Public Sub Exit_returns_to_SelectCom_and_a_new_connection_works()
        ' Run is used directly instead of Connected because the body itself closes the window and
        ' then opens a second one.
        Ui.Run(Sub()
                   Dim calibration = Connect()
                   calibration.EsciToolStripMenuItem.PerformClick()
                   Assert.True(Pump(Function() calibration.IsDisposed))
                   Assert.True(PWIN02.My.MyProject.Forms.SelectCom.Visible)
                   calibration = Connect()
                   Try
                       Assert.Equal("50000", calibration.Peso1.Text)
                   Finally
                       ' Leave is called only for the second window, since the first was already
                       ' disposed by Exit.
                       Leave(calibration)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub The_manual_menu_opens_the_manual_beside_the_program_or_says_it_is_missing()
        Connected(Sub(calibration)
                      Assert.True(File.Exists(Path.Combine(Application.StartupPath, "Man_PWIN02.pdf")))
                      ' The PATH entries are split on the Unix separator. The test looks for
                      ' xdg-open in any of them to decide which outcome to expect.
                      Dim viewer = Environment.GetEnvironmentVariable("PATH").Split(":"c).Any(Function(folder) File.Exists(Path.Combine(folder, "xdg-open")))
                      calibration.ManualeToolStripMenuItem.PerformClick()
                      If viewer Then Assert.Empty(Messages) Else Assert.True(Shown("Manual not available"))
                  End Sub)
    End Sub

    <Fact>
    Public Sub The_language_menu_switches_captions_and_the_next_start_reads_it()
        Dim saved = Path.Combine(Application.StartupPath, "Lingua.txt")
        Connected(Sub(calibration)
                      calibration.PolskiToolStripMenuItem.PerformClick()
                      Assert.Equal("Wyświetlam:", calibration.Label18.Text)
                      ' The language menu also saves the choice, as POLACCO, to Lingua.txt beside
                      ' the program.
                      Assert.Equal("POLACCO", File.ReadAllText(saved))
                      Using nextStart As New SelectCom()
                          ' Lingua is forced to English so that only the saved file can turn it
                          ' back to Polish when the new SelectCom is shown.
                          Variabili.Lingua = Variabili.INGLESE
                          nextStart.Show()
                          Assert.Equal(Variabili.POLACCO, Variabili.Lingua)
                      End Using
                      ' Switching back to English leaves the saved file as INGLESE for the tests
                      ' that follow.
                      calibration.EnglishToolStripMenuItem.PerformClick()
                      Assert.Equal("Displaying:", calibration.Label18.Text)
                      Assert.Equal("INGLESE", File.ReadAllText(saved))
                  End Sub)
    End Sub

    <Fact>
    Public Sub The_usb_watch_shows_a_modification_and_passes_a_creation_silently()
        Dim devices = Path.Combine(Path.GetTempPath(), "pwin02-usb")
        ' A leftover device folder from an earlier run is removed so the watch starts with only
        ' device 1-1 present.
        If Directory.Exists(devices) Then Directory.Delete(devices, True)
        Directory.CreateDirectory(devices)
        Dim present = Path.Combine(devices, "1-1")
        File.WriteAllText(present, "")
        ' The environment variable points the USB watch at this folder. Finally clears it again so
        ' that later connections do not watch it.
        Environment.SetEnvironmentVariable("PWIN02_USB_DEVICES", devices)
        Try
            Connected(Sub(calibration)
                          File.WriteAllText(Path.Combine(devices, "1-2"), "")
                          ' A new file and a changed time stamp happen together, but only one
                          ' message may appear: the creation passes without a box.
                          File.SetLastWriteTimeUtc(present, New DateTime(2020, 1, 1))
                          Assert.True(Pump(Function() Messages.Count = 1))
                          ' A second change is reported only after the first look has ended, so
                          ' the creation it saw has been passed on by then.
                          File.SetLastWriteTimeUtc(present, New DateTime(2021, 1, 1))
                          Assert.True(Pump(Function() Messages.Count = 2))
                          ' Every box raised by the watch carries the modification event's name.
                          Assert.All(Messages, Sub(text) Assert.Equal("__InstanceModificationEvent", text))
                      End Sub)
        Finally
            Environment.SetEnvironmentVariable("PWIN02_USB_DEVICES", Nothing)
        End Try
    End Sub

End Class
