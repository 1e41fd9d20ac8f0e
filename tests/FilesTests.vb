''' <summary>
''' The configuration file, the saves to the device's memory and boot mode, against the device
''' stand-in (four channels, division index 12, rate 1, filter 3, each channel at 2 mV/V and
''' capacity 200000 with zero 0).
''' </summary>
Public Class FilesTests

    ''' <summary>
    ''' All these tests share one temporary file. Each one deletes or rewrites it first, so no
    ''' content from an earlier run is read.
    ''' </summary>
    Private Shared ReadOnly ConfigFile As String = Path.Combine(Path.GetTempPath(), "pwin02-config.txt")

    <Fact>
    Public Sub A_saved_configuration_file_loads_back_into_a_changed_device()
        File.Delete(ConfigFile)
        SetInput("1.0", "1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      Enabled(calibration, calibration.SaveCal).TextCapac1.Text = "100000"
                      calibration.TextmVFS1.Text = "2.5"
                      calibration.TextZero1.Text = "0.5"
                      FileAnswer = ConfigFile
                      Operate(calibration.SalvaButton)
                      Assert.True(Shown(Variabili.File_Saved))
                      Dim lines = File.ReadAllLines(ConfigFile)
                      ' The first line holds the channel count, four, with a leading space. The
                      ' next line is channel 1's sheet row as capacity;mV/V;zero. Skip(9) gives
                      ' exactly three lines, so the file has 12, ending with division index 12,
                      ' rate 1 and filter 3.
                      Assert.Equal({" 4", "100000;2.5;0.5;"}, lines.Take(2))
                      Assert.Equal({"12", "1", "3"}, lines.Skip(9))
                      Assert.True(Between(calibration, Function(port, tick) Protocollo.Imp_canali(port, tick, 2) And Protocollo.Imp_valdiv(port, tick, 9) And
                                                           Protocollo.Imp_rate(port, tick, 4) And Protocollo.Imp_filter(port, tick, 7)))
                      Operate(calibration.LoadButton)
                      ReadBack(calibration)
                      Assert.Equal({4L, 12L, 1L, 3L}, {Variabili.numCanali_Read, Variabili.val_div_Read, Variabili.OutputRate_Read, Variabili.FiltroDigit_Read})
                      ' Channel 1 now reads (1.0 - 0.5) / 2.5 * 100000 = 20000 from the loaded
                      ' sheet. Channel 2 keeps 1.0 / 2 * 200000 = 100000.
                      Assert.True(Pump(Function() calibration.Peso1.Text = "20000"), calibration.Peso1.Text)
                      Assert.Equal("100000", calibration.Peso2.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub A_malformed_line_is_reported_and_the_rows_after_it_still_load()
        ' The first sheet row has a quoted field followed by x, so it cannot be read. The next row
        ' is channel 2's.
        File.WriteAllLines(ConfigFile, {"4", """100000""x;2.5;0.5;", "200000;2.5;0.5;"})
        SetInput("1.0", "1.0", "1.5", "2.0")
        Connected(Sub(calibration)
                      FileAnswer = ConfigFile
                      Operate(calibration.LoadButton)
                      Assert.Contains(Messages, Function(text) text.StartsWith(Variabili.ErrLine_1) And text.EndsWith(Variabili.ErrLine_2))
                      ' Channel 2 loads and reads (1.0 - 0.5) / 2.5 * 200000 = 40000 even though
                      ' the row before it failed. Channel 1 keeps its start reading.
                      Assert.True(Pump(Function() calibration.Peso2.Text = "40000"), calibration.Peso2.Text)
                      Assert.Equal("100000", calibration.Peso1.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub End_and_the_service_dialogs_save_each_count_one_save_and_End_locks_the_panel()
        Connected(Sub(calibration)
                      Assert.True(Enabled(calibration, calibration.SaveCal).SetChButton.Visible)
                      Operate(calibration.FineButton)
                      Assert.False(calibration.SetChButton.Visible)
                      Assert.True(Pump(Function() calibration.TextBoxMem.Text = "Saves performed: 1"))
                      InService(Sub(service) Operate(service.SaveCloseButton))
                      Assert.True(Pump(Function() calibration.TextBoxMem.Text = "Saves performed: 2"))
                  End Sub)
    End Sub

    <Fact>
    Public Sub Save_and_exit_saves_closes_the_window_and_shows_the_port_choice()
        Connected(Sub(calibration)
                      ' SelectCom stays open behind the calibration window, so it is the one left
                      ' visible once this window is disposed.
                      calibration.SaveEscButton.PerformClick()
                      Assert.True(Pump(Function() calibration.IsDisposed))
                      Assert.True(PWIN02.My.MyProject.Forms.SelectCom.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Boot_on_the_35001_family_puts_the_device_in_boot_mode_and_starts_the_programmer()
        Connected(Sub(calibration)
                      calibration.BootButton.PerformClick()
                      Assert.True(Pump(Function() calibration.IsDisposed))
                      Assert.True(PWIN02.My.MyProject.Forms.SelectCom.Visible)
                      ' In boot mode the device answers a HEX record; the end-of-file record leaves it.
                      Using device As New IO.Ports.SerialPort(DevicePort, 115200) With {.ReadTimeout = 30000}
                          device.Open()
                          ' This is an end-of-file record. Its length 0 equals the record's 5
                          ' bytes less 5, and 00 + 00 + 00 + 01 + FF sum to 256, which is 0 mod
                          ' 256. Type 1 writes the empty image and ends boot mode.
                          device.Write(":00000001FF" & vbCrLf)
                          ' 6 is ACK.
                          Assert.Equal(6, device.ReadByte())
                      End Using
                  End Sub)
    End Sub

End Class
